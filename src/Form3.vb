''' <summary>
''' Asks for an install folder, copies the folder named by SourceDir in ELDELOR.INI into it while
''' showing progress, then hands over to Form5.
''' </summary>
Public Class Form3
    Dim SettingsINI As New IniFile(Environment.CurrentDirectory & "\ELDELOR.INI")

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Form1.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only an empty box is refused; a folder made of spaces passes.
        If TextBox1.Text = "" Then
            MessageBox.Show("Please enter the folder to install to.", Me.Text)
            Return
        End If
        ' The folder of files to install is found relative to the working directory, like the settings file.
        Dim Source As New DirectoryInfo(Environment.CurrentDirectory & "\" & SettingsINI.GetString("General", "SourceDir", ""))
        Source.CopyTo(TextBox1.Text, AddressOf CopyProgress)
        Form5.Show()
        Me.Hide()
    End Sub

    Private Sub CopyProgress(ByVal sender As Object, ByVal e As DirectoryCopyToEventArgs)
        ' Progress is scaled to a percentage: 0.42 gives 42.
        ProgressBar1.Value = CInt(e.Progress * 100)
        Label2.Text = e.Description
        ' Repaints at once so each update shows during the copy.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Answering Yes there ends setup.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.ShowDialog()
    End Sub
End Class
