''' <summary>
''' Test helpers: firing a Windows Forms timer, reading what the inpout32 stand-in writes, closing
''' a modal dialog, and a Main that runs Form1 in a process of its own for the jobs that End it.
''' </summary>
Module Helpers
    Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    Sub Tick(ByVal timer As Timer, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(timer, New Object() {EventArgs.Empty})
        Next
    End Sub

    ''' <summary>Runs the action with stdout, where the stand-in prints, sent to a file, and gives the values written to port 888.</summary>
    Function PortWrites(ByVal action As Action) As Integer()
        Dim file As String = IO.Path.GetTempFileName()
        Dim saved As Integer = dup(1)
        Using capture As New IO.FileStream(file, IO.FileMode.Create)
            dup2(capture.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            Try
                action()
            Finally
                dup2(saved, 1)
                close(saved)
            End Try
        End Using
        Dim lines As String() = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        Return lines.Where(Function(l) l.StartsWith("888 ")).Select(Function(l) CInt(l.Substring(4))).ToArray()
    End Function

    ''' <summary>Once ShowDialog shows the dialog of the given type, hands its title and text to seen and clicks its OK.</summary>
    Sub ClickOKWhenShown(ByVal dialogType As Type, ByVal seen As Action(Of String))
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType() Is dialogType AndAlso f.Visible)
                                    If dialog Is Nothing Then Return
                                    closer.Dispose()
                                    seen(dialog.Text & vbCrLf & dialog.Controls("lblText").Text)
                                    dialog.AcceptButton.PerformClick()
                                End Sub
        closer.Start()
    End Sub

    ''' <summary>"exit" clicks File > Exit; "trial" counts 59 seconds, prints lbltime, then the 60th opens the purchase dialog, closed by OK.
    ''' Either should End the process with code 0 before Main's own exit code 3.</summary>
    Sub Main(ByVal args() As String)
        Dim frm As New Form1
        frm.Show()
        If args(0) = "exit" Then frm.mnuExit.PerformClick()
        If args(0) = "trial" Then
            ClickOKWhenShown(GetType(PurchaseForm), AddressOf Console.WriteLine)
            Tick(frm.TimerEvaluation, 59)
            Console.WriteLine(frm.lbltime.Text)
            Tick(frm.TimerEvaluation)
        End If
        Environment.Exit(3)
    End Sub
End Module
