Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms.Control
Imports System.Data.SqlClient
Imports System.Xml

Public Class Utility

    Private des As SymmetricAlgorithm
    Private desEncrypt As ICryptoTransform
    Private desDecrypt As ICryptoTransform
    Private tripleDes As New TripleDESCryptoServiceProvider
    Private md5 As New MD5CryptoServiceProvider
    Public Shared mstrLang As String = "FR"

#Region "Encrypt String"

    Public Function EncryptString(ByVal st As String, key As String) As String

        ' Извеждаме стринг с дължина на оригиналния
        ' с кодове за всеки символ със стойност 
        ' ASCII код на съответния символ от оригиналния стринг + 
        ' ASCII кода на съответния символ от кодовия
        Dim result As String = String.Empty
        Dim i As Integer
        key = EncryptMD5(key, String.Empty)
        Try
            For i = 1 To st.Length
                result += Chr((Asc(Mid(st, i, 1)) +
                              Asc(Mid(key, ((i - 1) Mod key.Length) + 1, 1))) Mod 256)
            Next
            Return result
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Public Function DecryptString(ByVal st As String, key As String) As String
        Try
            ' Тест кодов ключ преди работа
            key = EncryptMD5(key, String.Empty)
        Catch ex As Exception
            Return "ErrorDecrypt"
        End Try

        ' Извеждаме стринг с дължина на оригиналния
        ' с кодове за всеки символ със стойност ASCII 
        ' код на съответния символ от оригиналния стринг - 
        ' ASCII кода на съответния символ от ключа
        Dim result As String = String.Empty
        Dim i As Integer
        Try
            For i = 1 To st.Length
                result += Chr((Asc(Mid(st, i, 1)) -
                                       Asc(Mid(key, ((i - 1) Mod key.Length) + 1, 1)) + 256) Mod 256)
            Next
            Return result
        Catch ex As Exception
            Return "Error"
        End Try
    End Function
#End Region

#Region "Encrypt/Decrypt String by MD5"
    Public Function EncryptMD5(ByVal str As String, ByVal key As String)

        tripleDes.Key = MD5Hash(key)
        tripleDes.Mode = CipherMode.ECB
        Dim encr() As Byte = ASCIIEncoding.ASCII.GetBytes(str)
        Return Convert.ToBase64String(tripleDes.CreateEncryptor().TransformFinalBlock(encr, 0, encr.Length))

    End Function

    Public Function DecryptMD5(ByVal str As String, ByVal key As String)
        Try
            tripleDes.Key = MD5Hash(key)
            tripleDes.Mode = CipherMode.ECB

            Dim decr() As Byte
            Try
                decr = (Convert.FromBase64String(str))
            Catch fe As Exception
                Return "ErrorDecrypt"
            End Try

            Return ASCIIEncoding.ASCII.GetString(tripleDes.CreateDecryptor().
                                                 TransformFinalBlock(decr, 0, decr.Length))
        Catch ex As Exception
            Return "Error"
        End Try


    End Function

    Public Function MD5Hash(ByVal [value] As String) As Byte()
        Return md5.ComputeHash(ASCIIEncoding.ASCII.GetBytes([value]))

    End Function
#End Region

#Region "Encrypt by DES Algorithm"
    Public Function Encrypt_Encoding(ByVal str As String, ByVal str_key As String) As String
        des = New DESCryptoServiceProvider()

        Dim byKey As Byte() = Me.GetLegalKey(str_key)
        des.Key = byKey
        des.Mode = CipherMode.ECB

        desEncrypt = des.CreateEncryptor()
        Dim result As String = str
        Try
            If result.Length > 0 Then
                Dim byEnc As Byte()
                Try
                    byEnc = System.Text.Encoding.UTF8.GetBytes(result)
                Catch fe As Exception
                    Return "ErrorDecrypt"
                End Try
                Return Convert.ToBase64String(desEncrypt.TransformFinalBlock(byEnc, 0, byEnc.Length))
            End If
            Return result
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Public Function Decrypt_Encoding(ByVal str As String, ByVal str_key As String) As String
        des = New DESCryptoServiceProvider()

        Dim byKey As Byte() = Me.GetLegalKey(str_key)
        des.Key = byKey
        des.Mode = CipherMode.ECB

        desDecrypt = des.CreateDecryptor()

        Dim result As String = str
        Try
            If result.Length > 0 Then
                Dim byDec As Byte()
                Try
                    byDec = Convert.FromBase64String(result)
                Catch fe As Exception
                    Return "ErrorDecrypt"
                End Try
                Return System.Text.Encoding.UTF8.GetString(desDecrypt.TransformFinalBlock(byDec, 0, byDec.Length))
            End If
            Return result
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Public Function GetLegalKey(ByVal Key As String) As Byte()
        Dim sTemp As String = Key

        If des.LegalKeySizes.Length > 0 Then
            ' размер на ключа в битове (минимална стойност)
            Dim lessSize As Integer = des.LegalKeySizes(0).MinSize
            ' размер на ключа в битове
            Dim moreSize As Integer = des.LegalKeySizes(0).MaxSize
            'размер някои алгоритми позволяват изменения на размера на 
            ' ключовете от минимално ниво до максимално. Този размер измерва увеличението на размера от 
            ' минималното ниво към максимално, в битове.
            Dim skipSize As Integer = des.LegalKeySizes(0).SkipSize

            If sTemp.Length * 8 > moreSize Then
                sTemp = sTemp.Substring(0, CInt((moreSize / 8)))

            ElseIf sTemp.Length * 8 < lessSize Then
                If skipSize = 0 Then
                    ' Увеличава дължината до минималната допустима стойност
                    ' като запълва липсващите символи на ключа с шпации
                    sTemp = sTemp.PadRight(CInt(lessSize / 8), " "c)
                Else
                    Do While sTemp.Length * 8 > lessSize
                        lessSize += skipSize

                        ' Увеличава дължината до следващата допустима стойност
                        ' като запълва липсващите символи на ключа с шпации
                        sTemp = sTemp.PadRight(CInt(lessSize / 8), " "c)
                    Loop
                End If
            End If
            Return ASCIIEncoding.ASCII.GetBytes(sTemp)
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "GetTextControl"
    Public Shared Function GetTextControl(ByVal name As String, ByVal languages As String, Optional text As String = "") As String
        Dim strPath As String = String.Empty
        If languages = "FR" Then
            strPath = "\ResourcesFR.xml"
        ElseIf languages = "ES" Then
            strPath = "\ResourcesES.xml"
        End If
        Dim doc As New XmlDocument
        Dim nodeResource As XmlNode
        Dim value As String

        doc.XmlResolver = Nothing
        doc.Load(Application.StartupPath + strPath)
        Dim nodeList As XmlNodeList = doc.DocumentElement.ChildNodes
        For Each nodeResource In nodeList
            Dim ctrName As String = nodeResource.Name
            If ctrName.ToUpper = name.ToUpper Then
                value = nodeResource.InnerText
                Return value
            End If
        Next
        Return text
    End Function

    Public Shared Sub FillTitleControl(ByVal frm As Form, ByVal lang As String)
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub GetControlsInCtr(ByVal ctr As Control, ByVal lang As String)
    End Sub
#End Region

#Region "Control Enter"
    Public Shared Sub SelectNextControl(ByVal obj As Form, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            obj.SelectNextControl(obj.ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            obj.SelectNextControl(obj.ActiveControl, False, True, True, True)
        End If
    End Sub
#End Region


End Class
