''' <summary>
''' Edits the ORCA database connection. Load copies the shared settings into the text boxes. OK
''' writes them back, trimmed except for the password, and saves them to ORCA_SETTING_FILE. Cancel
''' closes and changes neither the settings nor the file.
''' </summary>
Public Class frmORCASetting2
    Private Sub frmORCASetting2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        strORCAIPAddress = txtIPAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDBName.Text.Trim
        strORCAUser = txtUser.Text.Trim
        ' The password is not trimmed, so spaces at either end are kept as typed.
        strORCAPassword = txtPassword.Text

        ' Saved one a line, in the order Get_Sys_ORCA2 reads them.
        System.IO.File.WriteAllLines(System.IO.Path.Combine(Get_AppPath2(), ORCA_SETTING_FILE), _
                                     {strORCAIPAddress, strORCAPort, strORCADBName, strORCAUser, strORCAPassword})
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
