' Stand-in for the pressure transducer (a device, not rebuilt): one device at one ID on a serial
' line. It reads the terminal's messages ("*" + ID + body + CR) from standard input and writes its
' replies ("#" + ID + name + "=" + value + CR) to standard output; stubs/run joins it to a
' pseudo-terminal with socat.
' Arguments: [ID (01)] [type string (04.45S4V)] [G or A, gauge or absolute (G)] [register 020 (00000)]
'            [the mark that begins each reply (#)]
Module Device

    Const FullScalePsi As Double = 30
    Private ReadOnly Output As IO.Stream = Console.OpenStandardOutput()
    Private ReadOnly PerPsi As New Dictionary(Of String, Double) From {
        {"ATM", 0.068046}, {"BAR", 0.0689476}, {"CMWC", 70.3089}, {"FTWC", 2.30666}, {"HPA", 68.9476},
        {"INHG", 2.03602}, {"INWC", 27.6799}, {"KGCM", 0.070307}, {"KPA", 6.89476}, {"MBAR", 68.9476},
        {"MMHG", 51.7149}, {"MPA", 0.00689476}, {"MWC", 0.703089}, {"PSI", 1}}
    Private Values As New Dictionary(Of String, String) From {
        {"ID", "01"}, {"V", "04.45S4V"}, {"DU", "PSI"}, {"U", "1.000"}, {"T", "0.000"}, {"S", "00012345"},
        {"P", "01/15/26"}, {"A", ""}, {"B", ""}, {"C", ""}, {"D", ""}, {"H", "100"}, {"L", "0"}, {"O", "0"},
        {"W", "0"}, {"I", "R1"}, {"CK", "OK"}, {"RS", "00"}, {"MO", "0"}}
    Private Saved As Dictionary(Of String, String)
    Private Gauge As Boolean = True
    Private Register020 As String = "00000"
    Private Mark As String = "#"
    Private Streaming As Threading.Timer

    Sub Main(ByVal args As String())
        If args.Length > 0 Then Values("ID") = args(0)
        If args.Length > 1 Then Values("V") = args(1)
        If args.Length > 2 Then Gauge = args(2) <> "A"
        If args.Length > 3 Then Register020 = args(3)
        If args.Length > 4 Then Mark = args(4)
        Saved = New Dictionary(Of String, String)(Values)

        Dim input As IO.Stream = Console.OpenStandardInput()
        Dim message As New Text.StringBuilder
        Dim armed As Boolean = False
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If b <> 13 Then
                message.Append(ChrW(b))
            ElseIf message.Length >= 3 AndAlso message(0) = "*"c AndAlso message.ToString(1, 2) = Values("ID") Then
                Dim body As String = message.ToString(3, message.Length - 3)
                ' WE enables writing: the message after it is a command, else it is an inquiry.
                If body <> "WE" Then Answer(body, armed)
                armed = body = "WE"
                message.Clear()
            Else
                message.Clear()
            End If
        Loop
    End Sub

    Private Sub Answer(ByVal body As String, ByVal command As Boolean)
        Dim name As String = body, value As String = ""
        If body.Contains("=") Then
            name = body.Substring(0, body.IndexOf("="c))
            value = body.Substring(body.IndexOf("="c) + 1)
        End If
        Select Case name
            Case "RD020"
                Reply("RD", Register020)
            Case "M"
                Reply(name, FullScalePsi.ToString("0.000") & " PSI" & If(Gauge, "G", "A"))
            Case "P1"
                Reply(name, Reading())
            Case "P2"
                StopStreaming()
                Streaming = New Threading.Timer(Sub(state) Reply(name, Reading()), Nothing, 0, Interval())
            Case "T1"
                Reply(name, Celsius().ToString("0.00"))
            Case "T3"
                Reply(name, (Celsius() * 9 / 5 + 32).ToString("0.00"))
            Case "IN"
                StopStreaming()
                If value = "R" Then Values = New Dictionary(Of String, String)(Saved)
                Reply(name, value)
            Case "SP"
                If command Then Saved = New Dictionary(Of String, String)(Values)
                Reply(name, value)
            Case Else
                If Not Values.ContainsKey(name) Then Exit Sub
                If command Then Values(name) = value
                Reply(name, Values(name))
        End Select
    End Sub

    Private Sub Reply(ByVal name As String, ByVal value As String)
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(Mark & Values("ID") & name & "=" & value & vbCr)
        SyncLock Output
            Output.Write(bytes, 0, bytes.Length)
            Output.Flush()
        End SyncLock
    End Sub

    Private Sub StopStreaming()
        If Streaming IsNot Nothing Then Streaming.Dispose()
        Streaming = Nothing
    End Sub

    ' I=Rn gives n readings a second; I=Mn one every n tenths of a second (hundredths on a PPT2,
    ' to which the terminal sends ten times the number for the same rate).
    Private Function Interval() As Integer
        Dim rate As String = Values("I")
        Dim n As Integer = Math.Max(1, CInt(Val(rate.Substring(1))))
        If rate.StartsWith("R") Then Return 1000 \ n
        Return n * If(Values("V").StartsWith("04.45"), 10, 100)
    End Function

    ' The pressure drifts a little around 5 PSI above the atmosphere, given in the current units.
    Private Function Reading() As String
        Dim psi As Double = 5 + 0.05 * Math.Sin(Environment.TickCount / 1000.0) + If(Gauge, 0, 14.696)
        Select Case Values("DU")
            Case "USER"
                psi *= Val(Values("U"))
            Case "PFS"
                psi *= 100 / FullScalePsi
            Case Else
                If PerPsi.ContainsKey(Values("DU")) Then psi *= PerPsi(Values("DU"))
        End Select
        Return psi.ToString("0.000", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Celsius() As Double
        Return 23.5 + 0.1 * Math.Sin(Environment.TickCount / 7000.0)
    End Function

End Module
