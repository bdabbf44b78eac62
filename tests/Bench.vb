' Test helper: a MainForm shown as the program shows it, joined through a socat pseudo-terminal pair
' (COM1 in the test host's working directory) to the device stand-in of stubs/. It records the
' frames the stand-in prints and closes every message box the program shows, recording its text.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public NotInheritable Class Bench
    Implements IDisposable

    Public ReadOnly Form As MainForm
    Public ReadOnly Messages As New List(Of String)     ' "caption: text" of each message box
    Private ReadOnly received As New List(Of String)    ' lines printed by the stand-in
    Private ReadOnly socat As Process
    Private ReadOnly standIn As Process
    Private ReadOnly closer As New Timer With {.Interval = 50}

    ''' <param name="standInArgs">The stand-in's arguments after its port, or Nothing for a line
    ''' with nothing answering on it.</param>
    Public Sub New(Optional ByVal standInArgs As String = "")
        For Each link In {"COM1", "DEV1"}
            IO.File.Delete(link)
        Next
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=DEV1") With {.UseShellExecute = False})
        WaitFor(Function() IO.File.Exists("COM1") AndAlso IO.File.Exists("DEV1"))
        If standInArgs IsNot Nothing Then
            standIn = Process.Start(New ProcessStartInfo("mono", "DeviceStandIn.exe DEV1 " & standInArgs) With {
                                    .UseShellExecute = False, .RedirectStandardOutput = True})
            AddHandler standIn.OutputDataReceived, Sub(sender, e)
                                                       SyncLock received
                                                           If e.Data IsNot Nothing Then received.Add(e.Data)
                                                       End SyncLock
                                                   End Sub
            standIn.BeginOutputReadLine()
            WaitFor(Function() Frames("listening").Any())
        End If
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        closer.Start()
        Form = New MainForm()
        Form.Show()
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
            box.Close()
        Next
    End Sub

    ''' <summary>Connects to COM1, as the user does with the preselected port.</summary>
    Public Sub Connect()
        Form.btConnect.PerformClick()
    End Sub

    ''' <summary>The frames the stand-in printed so far that start with the given text.</summary>
    Public Function Frames(ByVal start As String) As List(Of String)
        SyncLock received
            Return received.Where(Function(line) line.StartsWith(start)).ToList()
        End SyncLock
    End Function

    ''' <summary>Waits for the stand-in to print a frame that starts with the given command and
    ''' returns the last one.</summary>
    Public Function LastFrame(ByVal command As String) As String
        WaitFor(Function() Frames(command).Any())
        Return Frames(command).Last()
    End Function

    ''' <summary>Types text into a box and moves the focus on, so that its Leave check runs.</summary>
    Public Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Focus()
        box.Text = text
        Form.btEnd.Focus()
    End Sub

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("condition not met in time")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Text of a box or label without the NUL characters that the byte copies leave.</summary>
    Public Shared Function Shown(ByVal control As Control) As String
        Return control.Text.Replace(vbNullChar, "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        closer.Dispose()
        For Each started In {standIn, socat}
            If started IsNot Nothing AndAlso Not started.HasExited Then started.Kill()
            started?.WaitForExit()
        Next
    End Sub

End Class
