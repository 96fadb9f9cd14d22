''' <summary>
''' The wizard's pages as the program joins them, through their default instances.
''' </summary>
Public Class WizardTests
    ''' <summary>
    ''' Shared settings: SourceDir names the files folder, IMG0 is the picture NewSetupFolder
    ''' writes, and launchWhat is the script the last test creates.
    ''' </summary>
    Private Shared ReadOnly Styled() As String = {
        "[General]", "TitleVar=Test App", "SourceDir=files",
        "[GUI]", "IMG0=side.png",
        "[Options]", "watermark=Test Install System", "launchCheckbox=true", "launchWhat=run.sh"}

    <Fact>
    Sub WelcomePageShowsTheTitleAndWatermark()
        NewSetupFolder(Styled)
        OnOwnThread(Sub()
                        ' Default instances belong to a thread, and each test runs on a new one,
                        ' so this page is fresh and its Load reads this test's settings.
                        Dim Welcome As Form1 = Pages.Forms.Form1
                        Welcome.Show()
                        Assert.Equal("Test App", Welcome.Text)
                        ' Form1_Load appends the title to each label's existing text, so these
                        ' expect that text followed by Test App.
                        Assert.Equal("Welcome to the Setup Wizard for Test App", Welcome.Label1.Text)
                        Assert.Equal("Setup will install Test App", Welcome.Label2.Text)
                        Assert.Equal("Test Install System", Welcome.Label5.Text)
                        Assert.NotNull(Welcome.Panel1.BackgroundImage)
                    End Sub)
    End Sub

    <Fact>
    Sub WelcomePageWithoutTitleCloses()
        ' There is no TitleVar key, so GetString returns the sentinel default, Load closes the
        ' form, and the form is disposed before Show returns.
        NewSetupFolder("[General]")
        OnOwnThread(Sub()
                        Dim Welcome As Form1 = Pages.Forms.Form1
                        Welcome.Show()
                        Assert.True(Welcome.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Sub CancelAsksFirstThenEndsSetup()
        NewSetupFolder(Styled)
        OnOwnThread(Sub()
                        Dim Welcome As Form1 = Pages.Forms.Form1
                        Welcome.Show()
                        ' ShowDialog blocks until the dialog closes, so the answer is queued
                        ' before the dialog opens. This first answer only closes the dialog.
                        WhenDialogOpens(Sub() Pages.Forms.Form2.Button2.PerformClick())
                        Welcome.Button2.PerformClick()
                        Assert.True(Welcome.Visible)

                        ' Form2 calls Application.Exit only for a Yes result, and the welcome page
                        ' is then closed and disposed.
                        WhenDialogOpens(Sub() Pages.Forms.Form2.Button1.PerformClick())
                        Welcome.Button2.PerformClick()
                        Assert.True(Welcome.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Sub InstallCopiesTheFilesThenShowsTheFinishPage()
        Dim Folder As String = NewSetupFolder(Styled)
        ' With SourceDir=files, this folder is what gets copied. Its two files give "2 of 2" and a
        ' progress of 2/2 = 1.0, shown as 100.
        Directory.CreateDirectory(Path.Combine(Folder, "files", "docs"))
        File.WriteAllText(Path.Combine(Folder, "files", "run.sh"), "")
        File.WriteAllText(Path.Combine(Folder, "files", "docs", "guide.txt"), "")
        Dim Destination As String = Path.Combine(Folder, "installed")
        OnOwnThread(Sub()
                        Pages.Forms.Form1.Show()
                        Pages.Forms.Form1.Button1.PerformClick()
                        Dim Install As Form3 = Pages.Forms.Form3
                        Assert.Equal("Test App", Install.Text)
                        Install.TextBox1.Text = Destination
                        Install.Button1.PerformClick()
                        Assert.True(File.Exists(Path.Combine(Destination, "run.sh")))
                        Assert.True(File.Exists(Path.Combine(Destination, "docs", "guide.txt")))
                        Assert.Equal(100, Install.ProgressBar1.Value)
                        Assert.Equal("2 of 2 files copied.", Install.Label2.Text)
                        Assert.True(Pages.Forms.Form5.Visible)
                        Assert.False(Install.Visible)
                    End Sub)
    End Sub

    <Fact>
    Sub InstallWithoutFolderCopiesNothing()
        NewSetupFolder(Styled)
        OnOwnThread(Sub()
                        Dim Install As Form3 = Pages.Forms.Form3
                        Install.Show()
                        WhenDialogOpens(Sub() Application.OpenForms.Cast(Of Form).Last().Close())
                        Install.Button1.PerformClick()
                        ' An empty TextBox1 makes Button1_Click show a message and return before
                        ' copying, so the label and progress keep their starting values.
                        Assert.Equal("", Install.Label2.Text)
                        Assert.Equal(0, Install.ProgressBar1.Value)
                        Assert.True(Install.Visible)
                    End Sub)
    End Sub

    <Fact>
    Sub FinishPageShowsTheLaunchOptionOnlyForTrue()
        ' Each value gets its own setup folder and thread. Only the lowercase spelling is expected
        ' to show the checkbox.
        For Each Setting As String In {"true", "True"}
            NewSetupFolder("[General]", "TitleVar=Test App", "[GUI]", "IMG0=side.png", "[Options]", "launchCheckbox=" & Setting)
            OnOwnThread(Sub()
                            Dim Finish As Form5 = Pages.Forms.Form5
                            Finish.Show()
                            Assert.Equal(Setting = "true", Finish.CheckBox1.Visible)
                        End Sub)
        Next
    End Sub

    <Fact>
    Sub FinishStartsTheInstalledProgramWhenTicked()
        Dim Folder As String = NewSetupFolder(Styled)
        Dim Started As String = Path.Combine(Folder, "started")
        ' run.sh, the launchWhat program, records that it ran by creating the started file. chmod
        ' makes the script executable.
        File.WriteAllText(Path.Combine(Folder, "run.sh"), "#!/bin/sh" & vbLf & "touch '" & Started & "'" & vbLf)
        Process.Start("chmod", "+x run.sh").WaitForExit()
        OnOwnThread(Sub()
                        Pages.Forms.Form3.TextBox1.Text = Folder
                        Dim Finish As Form5 = Pages.Forms.Form5
                        Finish.Show()
                        Finish.CheckBox1.Checked = True
                        Finish.Button1.PerformClick()
                        Assert.True(Finish.IsDisposed)
                    End Sub)
        ' The started program runs in its own process, so the test polls every 100 ms for about
        ' ten seconds before asserting.
        Dim Waited As Integer = 0
        Do Until File.Exists(Started) OrElse Waited > 100
            Threading.Thread.Sleep(100)
            Waited += 1
        Loop
        Assert.True(File.Exists(Started))
    End Sub
End Class
