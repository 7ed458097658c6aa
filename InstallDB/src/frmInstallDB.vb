Imports System.IO

''' <summary>
''' InstallDB's main form: the server, database, login and password of the database, and the
''' first user of the program. The connection is tested first; only then is the connection file
''' written beside the program and the user added.
''' </summary>
Public Class frmInstallDB

    ''' <summary>
    ''' Returns False, writing nothing, when the server refuses the connection. Otherwise writes
    ''' conn.txt and adds the user through GlobalBus.InsertUser, his password encrypted as frmLogin
    ''' encrypts it, while frmWaiting2 shows.
    ''' </summary>
    Public Function Install(ByVal server As String, ByVal database As String, ByVal userID As String,
                            ByVal password As String, ByVal user As String, ByVal pass As String) As Boolean
        Dim db As New BaseData
        BaseData.strConnect = "data source=" & server & ";initial catalog=" & database & ";user id=" & userID & ";Password=" & password
        If Not db.checkConnection() Then Return False
        mFrmWaiting = New frmWaiting2
        mFrmWaiting.Show()
        mFrmWaiting.Refresh()
        Try
            WriteConnectionFile(server, database, userID, password)
            GlobalBus.InsertUser(user, New Utility().EncryptMD5(pass, mKey))
        Finally
            mFrmWaiting.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' conn.txt beside the program, as BaseData (here and in DataAccessTier) reads it: server,
    ''' database, user ID and password, one a line, each EncryptMD5 with the shared key.
    ''' </summary>
    Public Shared Sub WriteConnectionFile(ByVal server As String, ByVal database As String, ByVal userID As String, ByVal password As String)
        Dim u As New Utility
        File.WriteAllLines(BaseData.conFileName, New String() {u.EncryptMD5(server, BaseData.cKey),
            u.EncryptMD5(database, BaseData.cKey), u.EncryptMD5(userID, BaseData.cKey), u.EncryptMD5(password, BaseData.cKey)})
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If Install(txtServer.Text, txtDatabase.Text, txtUserID.Text, txtPassword.Text, txtUser.Text, txtPass.Text) Then
                MsgBox("Đã cài đặt xong - Installed", MsgBoxStyle.Information, mStrCaptionMessage)
            Else
                MsgBox("Không kết nối được cơ sở dữ liệu - Cannot connect to the database !", MsgBoxStyle.Exclamation, mStrCaptionMessage)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
