' The tests change the working directory and open forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Prepares a setup folder as the program finds it, and runs form tests on a thread of their own.
''' </summary>
Module Setup
    ''' <summary>
    ''' A new temporary folder, made the working directory, holding ELDELOR.INI with the given
    ''' lines and the side picture side.png.
    ''' </summary>
    Function NewSetupFolder(ByVal ParamArray IniLines() As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Folder)
        File.WriteAllLines(Path.Combine(Folder, "ELDELOR.INI"), IniLines)
        Using Picture As New System.Drawing.Bitmap(4, 4)
            Picture.Save(Path.Combine(Folder, "side.png"), System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Environment.CurrentDirectory = Folder
        Return Folder
    End Function

    ''' <summary>
    ''' Each thread has its own default form instances and message queue, so what one test
    ''' leaves behind, an exit included, does not reach the next. An exception in a form's Load,
    ''' which Windows Forms reports as a thread exception, fails the test too.
    ''' </summary>
    Sub OnOwnThread(ByVal Test As Action)
        Dim Failure As Exception = Nothing
        Dim Runner As New Threading.Thread(Sub()
                                               Dim Report As Threading.ThreadExceptionEventHandler = Sub(sender, e) Failure = e.Exception
                                               AddHandler Application.ThreadException, Report
                                               Try
                                                   Test()
                                               Catch ex As Exception
                                                   Failure = ex
                                               End Try
                                               RemoveHandler Application.ThreadException, Report
                                           End Sub)
        Runner.SetApartmentState(Threading.ApartmentState.STA)
        Runner.Start()
        Runner.Join()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs Action from the message loop of the modal dialog that the next step opens.
    ''' </summary>
    Sub WhenDialogOpens(ByVal Action As Action)
        Dim Timer As New Timer With {.Interval = 200}
        AddHandler Timer.Tick, Sub()
                                   Timer.Stop()
                                   Action()
                               End Sub
        Timer.Start()
    End Sub
End Module
