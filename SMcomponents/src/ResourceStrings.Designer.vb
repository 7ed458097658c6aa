Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ResourceStrings

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("SMcomponents.ResourceStrings", GetType(ResourceStrings).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>The English language code of mStrLang.</summary>
    Friend ReadOnly Property C15() As String
        Get
            Return ResourceManager.GetString("C15", resourceCulture)
        End Get
    End Property

    '''<summary>The Vietnamese language code of mStrLang.</summary>
    Friend ReadOnly Property C16() As String
        Get
            Return ResourceManager.GetString("C16", resourceCulture)
        End Get
    End Property

    '''<summary>The menu-text column for Vietnamese.</summary>
    Friend ReadOnly Property C23() As String
        Get
            Return ResourceManager.GetString("C23", resourceCulture)
        End Get
    End Property

    '''<summary>The menu-text column for English.</summary>
    Friend ReadOnly Property C24() As String
        Get
            Return ResourceManager.GetString("C24", resourceCulture)
        End Get
    End Property

    '''<summary>The voucher table frmSearchVoucher lists for imports.</summary>
    Friend ReadOnly Property C92() As String
        Get
            Return ResourceManager.GetString("C92", resourceCulture)
        End Get
    End Property

    '''<summary>The voucher table frmSearchVoucher lists for orders.</summary>
    Friend ReadOnly Property C93() As String
        Get
            Return ResourceManager.GetString("C93", resourceCulture)
        End Get
    End Property

    '''<summary>The help file, from the startup folder.</summary>
    Friend ReadOnly Property C94() As String
        Get
            Return ResourceManager.GetString("C94", resourceCulture)
        End Get
    End Property

End Module
