''' <summary>
''' Builds the closing screen from ELDELOR.INI in the current directory: the caption and labels take
''' the configured title, the background comes from the GUI image path, and a launch checkbox
''' appears only when enabled. Button1 optionally starts a program from the folder typed into
''' Form3's TextBox1, then exits the whole application.
''' </summary>
Public Class Form5
    Dim SettingsINI As New IniFile(Environment.CurrentDirectory & "\ELDELOR.INI")

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label5.Text = SettingsINI.GetString("Options", "watermark", Label5.Text)

        ' The sentinel default marks a missing TitleVar key, which makes the form close instead of
        ' showing.
        If SettingsINI.GetString("General", "TitleVar", "errorLoad:01") = "errorLoad:01" Then
            Me.Close()
        Else
            Me.Text = SettingsINI.GetString("General", "TitleVar", "errorLoad:01")
            Label1.Text = Label1.Text & Me.Text
            Label2.Text = Label2.Text & Me.Text
        End If

        Panel1.BackgroundImage = System.Drawing.Image.FromFile(SettingsINI.GetString("GUI", "IMG0", ""))

        ' The comparison is case-sensitive, so only lowercase "true" shows the checkbox.
        If SettingsINI.GetString("Options", "launchCheckbox", "false") = "true" Then
            Label3.Visible = True
            CheckBox1.Visible = True
            CheckBox1.Text = CheckBox1.Text & Me.Text
        Else
            Label3.Visible = False
            CheckBox1.Visible = False
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            ' For example, a folder of "C:\App" and a launchWhat of "run.exe" start
            ' "C:\App\run.exe".
            System.Diagnostics.Process.Start(Form3.TextBox1.Text & "\" & SettingsINI.GetString("Options", "launchWhat", "")) 'Run Program
        End If
        Application.Exit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form2.ShowDialog()
    End Sub
End Class
