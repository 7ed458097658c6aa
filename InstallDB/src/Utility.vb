Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Public Class SqlParamValueEntity

    Private _param As String
    Private _value As Object

    Public Sub New()
        _param = Nothing
        _value = Nothing
    End Sub

    Public Sub New(ByVal param As String, ByVal value As Object)
        _param = param
        _value = value
    End Sub

    Public Property Param() As String
        Get
            Return _param
        End Get
        Set(value As String)
            _param = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return _value
        End Get
        Set(value As Object)
            _value = value
        End Set
    End Property
End Class
Public Class Utility
    Private mCryptoService As SymmetricAlgorithm
    Private mEncryptor As ICryptoTransform
    Private mDecryptor As ICryptoTransform
    Dim tripleDes As New TripleDESCryptoServiceProvider
    Dim MD5 As New MD5CryptoServiceProvider
    Public Shared mstrLang As String = "VN"

#Region "Mã hóa chuỗi"
    Public Function EncryptString(ByVal st As String, ByVal key As String) As String
        key = CStr(EncryptMD5(key))
        Dim iPointSt As Integer
        Dim tEncrypt As String = ""
        Try
            For iPointSt = 1 To st.Length
                tEncrypt = tEncrypt & Chr((Asc(Mid(st, iPointSt, 1)) + Asc(Mid(key, ((iPointSt - 1) Mod key.Length) + 1, 1))) Mod 256)
            Next
        Catch ex As Exception
            Return "1"
        End Try
        Return tEncrypt
    End Function

    Public Function DecryptString(ByVal st As String, ByVal key As String) As String
        Dim iPointSt As Integer
        Try
            key = CStr(EncryptMD5(key))
        Catch ex As Exception
            Return "0"
        End Try
        Dim tDecrypt As String = ""
        Try
            For iPointSt = 1 To st.Length
                tDecrypt = tDecrypt & Chr((Asc(Mid(st, iPointSt, 1)) - Asc(Mid(key, ((iPointSt - 1) Mod key.Length) + 1, 1)) + 256) Mod 256)
            Next
        Catch ex As Exception
            Return "1"
        End Try
        Return tDecrypt
    End Function

    Public Function EncryptMD5(ByVal str As String, Optional ByVal key As String = "") As Object

        tripleDes.Key = MD5Hash(key)
        tripleDes.Mode = CipherMode.ECB
        Dim Buffer As Byte() = Encoding.ASCII.GetBytes(str)

        Return Convert.ToBase64String(tripleDes.CreateEncryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))

    End Function

    Public Function DecryptMD5(ByVal str As String, Optional ByVal key As String = "") As Object
        Try
            tripleDes.Key = MD5Hash(key)
            tripleDes.Mode = CipherMode.ECB
            Dim Buffer As Byte()
            Try
                Buffer = Convert.FromBase64String(str)
            Catch ex As Exception
                Return "0"
            End Try

            Return Encoding.ASCII.GetString(tripleDes.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))

        Catch ex As Exception

            Return "1"
        End Try
    End Function

    Public Function MD5Hash(ByVal value As String) As Byte()

        Return MD5.ComputeHash(Encoding.ASCII.GetBytes(value))

    End Function
#End Region

#Region "Mã hóa chuỗi mới"
    Public Function Encrypt_Encoding(ByVal str As String, ByVal str_key As String) As String

        mCryptoService = New DESCryptoServiceProvider()
        Dim bLegalKey As Byte()
        bLegalKey = GetLegalKey(str_key)
        mCryptoService.Key = bLegalKey
        mCryptoService.Mode = CipherMode.ECB
        mEncryptor = mCryptoService.CreateEncryptor()
        Dim instr As String = str

        Try
            If instr.Length > 0 Then
                'unicode
                Dim bInarr As Byte()
                Try
                    bInarr = Encoding.UTF8.GetBytes(instr)
                Catch ex As Exception
                    Return "0"
                End Try
                Return Convert.ToBase64String(mEncryptor.TransformFinalBlock(bInarr, 0, bInarr.Length))
            End If
        Catch ex As Exception
            Return "1"
        End Try
        Return instr

    End Function


    Public Function Decrypt_Encoding(ByVal str As String, ByVal str_key As String) As String

        mCryptoService = New DESCryptoServiceProvider()
        Dim bLegalKey As [Byte]()
        bLegalKey = GetLegalKey(str_key)
        mCryptoService.Key = bLegalKey
        mCryptoService.Mode = CipherMode.ECB
        mDecryptor = mCryptoService.CreateDecryptor()
        Dim instr As String = str

        Try
            If instr.Length > 0 Then
                'unicode
                Dim bOutArr As Byte()
                Try
                    bOutArr = Convert.FromBase64String(instr)
                Catch ex As Exception
                    Return "0"
                End Try
                Return Encoding.UTF8.GetString(mDecryptor.TransformFinalBlock(bOutArr, 0, bOutArr.Length))
            End If
        Catch ex As Exception
            Return "1"
        End Try
        Return instr

    End Function
    Public Function GetLegalKey(ByVal Key As String) As Byte()
        Dim sTemp As String = Key
        If mCryptoService.LegalKeySizes.Length > 0 Then
            Dim lessSize As Integer = mCryptoService.LegalKeySizes(0).MinSize
            ' key sizes are in bits
            If sTemp.Length * 8 > mCryptoService.LegalKeySizes(0).MaxSize Then
                sTemp = sTemp.Substring(0, CInt(mCryptoService.LegalKeySizes(0).MaxSize / 8))
            ElseIf sTemp.Length * 8 < lessSize Then
                If mCryptoService.LegalKeySizes(0).SkipSize = 0 Then
                    sTemp = sTemp.PadRight(CInt(lessSize / 8), " "c)
                Else
                    Do While sTemp.Length * 8 > lessSize
                        lessSize += mCryptoService.LegalKeySizes(0).SkipSize
                        sTemp = sTemp.PadRight(CInt(lessSize / 8), " "c)
                    Loop
                End If
            End If
            ' convert the secret key to byte array
            Return ASCIIEncoding.ASCII.GetBytes(sTemp)
        End If
        Return Nothing
    End Function

#End Region

    Public Shared Function GetTextControl(ByVal name As String, ByVal languages As String, Optional ByVal text As String = "") As String
        Dim StrLanguages As String = ""
        If languages = "VN" Then
            StrLanguages = "\VN.xml"
        ElseIf languages = "EN" Then
            StrLanguages = "\EN.xml"
        End If
        Dim xmldoc As XmlDocument = New XmlDocument()
        xmldoc.XmlResolver = Nothing
        xmldoc.Load(Application.StartupPath + StrLanguages)
        Dim nodexml As XmlNode
        Dim nodelist As XmlNodeList
        Dim nodevalue As String
        nodelist = xmldoc.DocumentElement.ChildNodes
        For Each nodexml In nodelist
            Select Case nodexml.Name.ToUpper
                Case name.ToUpper
                    nodevalue = nodexml.InnerText
                    Return nodevalue
            End Select
        Next
        Return text
    End Function

    Public Shared Sub FillTitleControl(ByVal frm As Form, ByVal lang As String)
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub GetControlsInCtr(ByVal ctr As System.Windows.Forms.Control, ByVal lang As String)

    End Sub
    Public Shared Sub SelectNextControl(ByVal obj As Form, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            obj.SelectNextControl(obj.ActiveControl, True, True, True, True)
        End If

        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            obj.SelectNextControl(obj.ActiveControl, False, True, True, True)
        End If
    End Sub

End Class
