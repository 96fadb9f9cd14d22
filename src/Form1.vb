Public Class Form1
    ''' <summary>
    ''' The settings file is found relative to the working directory, not the program's folder.
    ''' </summary>
    Dim SettingsINI As New IniFile(Environment.CurrentDirectory & "\ELDELOR.INI")

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label5.Text = SettingsINI.GetString("Options", "watermark", Label5.Text)

        ' The sentinel default means the TitleVar key is missing; closing the main form ends setup.
        If SettingsINI.GetString("General", "TitleVar", "errorLoad:01") = "errorLoad:01" Then
            Me.Close()
            Return
        End If
        Me.Text = SettingsINI.GetString("General", "TitleVar", "errorLoad:01")
        Label1.Text = Label1.Text & Me.Text
        Label2.Text = Label2.Text & Me.Text

        Panel1.BackgroundImage = System.Drawing.Image.FromFile(SettingsINI.GetString("GUI", "IMG0", ""))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form1 stays the hidden main form until Form5 exits the application.
        Form3.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.ShowDialog()
    End Sub
End Class
