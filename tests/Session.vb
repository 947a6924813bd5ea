' Test helper: drives one frmMain as a user would. It sets the device stand-in (stubs/line), opens
' the window, answers the program's modal boxes from a timer (recording their captions), and pumps
' the window's messages while it waits.
Friend Class Session
    Implements IDisposable

    ' The program's own output folder, where the README's start runs it.
    Public Shared ReadOnly ProgramFolder As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/bin/Debug/net48"))
    Public ReadOnly Form As New frmMain
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Boxes As New List(Of String)
    Private WithEvents Answerer As New Timer With {.Interval = 50}

    ' device: stubs/line's options; the notice box at start is answered OK.
    Sub New(Optional ByVal device As String = "", Optional ByVal connect As Boolean = True)
        If Environment.GetEnvironmentVariable("STAND_IN_DIR") Is Nothing Then
            Throw New InvalidOperationException("Run the tests through stubs/run: the program opens every serial port it lists.")
        End If
        Assert.Equal(0, Run("line", device))
        Answerer.Start()
        Answers.Enqueue("OK")
        Form.Show()
        If connect Then Form.btnConnect.PerformClick()
    End Sub

    ' A box is answered with the button of that text; an input box gets the text, then OK.
    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box Is Form OrElse Not box.Visible Then Continue For
            Boxes.Add(box.Text)
            Dim answer As String = If(Answers.Count > 0, Answers.Dequeue(), "")
            For Each input As TextBox In box.Controls.OfType(Of TextBox)()
                input.Text = answer
                answer = "OK"
            Next
            box.Controls.OfType(Of Button)().First(Function(b) b.Text = answer OrElse answer = "").PerformClick()
        Next
    End Sub

    Public Shared Function Run(ByVal command As String, ByVal arguments As String) As Integer
        Using p As Process = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10)
        Dim deadline As DateTime = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Pumps the window's messages for a while, so that any late reply is shown.
    Public Sub Pump(ByVal seconds As Double)
        Dim deadline As DateTime = Now.AddSeconds(seconds)
        Do While Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Whether text stands on a line of its own in Received Data and, on the last such line, is in
    ' that color.
    Public Function Shown(ByVal text As String, ByVal color As Drawing.Color) As Boolean
        Dim line As Integer = Array.LastIndexOf(Form.rtbReceived.Lines, text)
        If line < 0 Then Return False
        Form.rtbReceived.Select(Form.rtbReceived.GetFirstCharIndexFromLine(line), text.Length)
        Shown = Form.rtbReceived.SelectionColor = color
        Form.rtbReceived.Select(Form.rtbReceived.TextLength, 0)
    End Function

    ' Asserts that these messages were sent, each on a line in red, and waits until the lines after
    ' the last of them hold the device's reply.
    Public Sub Sends(ByVal reply As String, ParamArray ByVal messages As String())
        For Each message As String In messages
            Assert.True(Shown(message, Drawing.Color.Red), message & " not sent in " & Form.rtbReceived.Text)
        Next
        Dim lines As Func(Of String()) = Function() Form.rtbReceived.Lines
        If reply <> "" Then WaitFor(Function() lines().Skip(Array.LastIndexOf(lines(), messages.Last())).Any(Function(line) line.Contains(reply)))
    End Sub

    ' Runs an action and asserts that it sent nothing.
    Public Sub SendsNothing(ByVal action As Action)
        Dim before As String = Form.rtbReceived.Text
        action()
        Assert.Equal(before, Form.rtbReceived.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        If Not Form.IsDisposed Then Form.Close()
        Form.Dispose()
    End Sub
End Class
