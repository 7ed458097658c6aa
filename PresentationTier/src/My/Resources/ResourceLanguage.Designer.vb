Namespace My.Resources

    '''<summary>
    '''  The strings of frmPaymentBank (ResourceLanguage.resx): the number prefix of a bank payment, the
    '''  module name, the captions of its voucher fields and the path of its report layout.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module ResourceLanguage

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PresentationTier.ResourceLanguage", GetType(ResourceLanguage).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property c_SymbolPayMentBank() As String
            Get
                Return ResourceManager.GetString("c_SymbolPayMentBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_ModulePayMent() As String
            Get
                Return ResourceManager.GetString("c_ModulePayMent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Number() As String
            Get
                Return ResourceManager.GetString("c_Number", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Date() As String
            Get
                Return ResourceManager.GetString("c_Date", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_FullName() As String
            Get
                Return ResourceManager.GetString("c_FullName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Address() As String
            Get
                Return ResourceManager.GetString("c_Address", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Description() As String
            Get
                Return ResourceManager.GetString("c_Description", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Document() As String
            Get
                Return ResourceManager.GetString("c_Document", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property c_Amount() As String
            Get
                Return ResourceManager.GetString("c_Amount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PathE004() As String
            Get
                Return ResourceManager.GetString("PathE004", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
