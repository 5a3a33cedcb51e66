' Stand-in for the SS7012 DC signal source, a device that is not here. It is a plain simulation,
' not the instrument: it reads command lines on standard input and answers each query on
' standard output with one line ending in CR LF. Readings are computed as if the output drove a
' 250 ohm load with the measure input across it. ss7012.sh serves it on a pseudo-terminal.
Imports System.Globalization

Module Instrument
    Private Const LoadOhm As Double = 250

    ''' <summary>
    ''' What "NAME?" answers; "NAME value" sets it.
    ''' </summary>
    Private ReadOnly State As New Dictionary(Of String, String) From {
        {"FCC", "0"}, {"FCM", "0"}, {"OUT", "0"}, {"ROV", "0"}, {"RBT", "0"},
        {"CVV", Format(0)}, {"CCA", Format(0)}, {"TCC", "K," & Format(0)}}

    ''' <summary>
    ''' The voltage, current and temperature that ZER took as zero.
    ''' </summary>
    Private Zero As Double() = {0, 0, 0}

    Sub Main()
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            Dim reply As String = Answer(line.Trim())
            If reply IsNot Nothing Then
                Console.Write(reply & vbCrLf)
            End If
            line = Console.ReadLine()
        Loop
    End Sub

    ''' <summary>
    ''' The reply to one command, or Nothing for a setting.
    ''' </summary>
    Function Answer(ByVal cmd As String) As String
        Dim name As String = cmd.Split(" "c)(0).ToUpperInvariant()
        Dim out As Double() = Output()
        Select Case name
            Case "RMC?"
                Return Format(out(0))
            Case "RMV?"
                Return Format(out(1))
            Case "RMT?"
                Return Format(out(2))
            Case "RDV?"
                Return Format(out(0) - Zero(0))
            Case "RDC?"
                Return Format(out(1) - Zero(1))
            Case "RDT?"
                Return Format(out(2) - Zero(2))
            Case "ZER"
                Zero = out
            Case Else
                If name.EndsWith("?") Then
                    If State.ContainsKey(name.TrimEnd("?"c)) Then
                        Return State(name.TrimEnd("?"c))
                    End If
                    Return "CMD ERR"
                End If
                SetValue(name, cmd.Substring(name.Length).Trim())
        End Select
        Return Nothing
    End Function

    Private Sub SetValue(ByVal name As String, ByVal value As String)
        Dim n As Integer
        Dim x As Double
        Select Case name
            Case "FCC", "FCM", "OUT", "ROV", "RBT"
                If Integer.TryParse(value, n) Then
                    State(name) = n.ToString(CultureInfo.InvariantCulture)
                End If
            Case "CVV", "CCA"
                If Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then
                    State(name) = Format(x)
                End If
            Case "TCC"
                Dim part As String() = value.Split(","c)
                If part.Length = 2 AndAlso Double.TryParse(part(1), NumberStyles.Float, CultureInfo.InvariantCulture, x) Then
                    State(name) = part(0).Trim().ToUpperInvariant() & "," & Format(x)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The terminal voltage (V), the current (mA) and the temperature (deg C) that the output
    ''' gives now: all 0 while OUT is 0.
    ''' </summary>
    Private Function Output() As Double()
        Dim v, i, t As Double
        If State("OUT") = "1" Then
            Select Case State("FCC")
                Case "0", "1"
                    v = Number(State("CVV"))
                    i = v / LoadOhm * 1000
                Case "2"
                    i = Number(State("CCA"))
                    v = i / 1000 * LoadOhm
                Case "3", "4"
                    t = Number(State("TCC").Split(","c)(1))
            End Select
        End If
        Return New Double() {v, i, t}
    End Function

    Private Function Number(ByVal s As String) As Double
        Return Double.Parse(s, CultureInfo.InvariantCulture)
    End Function

    Private Function Format(ByVal x As Double) As String
        Return x.ToString("0.0000", CultureInfo.InvariantCulture)
    End Function
End Module
