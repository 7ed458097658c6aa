Imports System.IO
Imports DataAccessTier
Imports SMmodule.SMmodule

''' <summary>
''' The connection form frmFlash opens when the database can't be reached: the server, database,
''' user and password go into the connection file beside the program, as BaseData reads it.
''' </summary>
Public Class frmInfo

    Public Shared Sub WriteConnectionFile(ByVal server As String, ByVal database As String, ByVal userID As String, ByVal password As String)
        Dim u As New SMcommon.Utility
        File.WriteAllLines(BaseData.filePath, New String() {u.EncryptMD5(server, BaseData.passstr),
            u.EncryptMD5(database, BaseData.passstr), u.EncryptMD5(userID, BaseData.passstr), u.EncryptMD5(password, BaseData.passstr)})
        BaseData.strConnect = String.Empty
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            WriteConnectionFile(txtServer.Text, txtDatabase.Text, txtUserID.Text, txtPassword.Text)
            Me.Close()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
