' Stand-in for the pressure controllers (PPC4EX and 7250xi) that the program drives on a serial
' port, which can't be had here. It answers both controllers' commands on standard input and
' output, so socat can put it on a PTY named after the saved controller port (COM2). It keeps the
' set point, the mode and the auto range, moves the pressure towards its target a step a query,
' and writes the applied pressure (kPa) to rig.txt in the working folder for the HART stand-in.
Imports System.Globalization
Imports System.IO

Module Program
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private m_pressure As Double = 0
    Private m_setPoint As Double = 0
    Private m_mode As String = "MEASURE"
    Private m_range As String = "200,kPa,G"

    Sub Main()
        WritePressure()
        Dim line As String = Console.In.ReadLine()
        While line IsNot Nothing
            Dim reply As String = Answer(line.Trim())
            ' Each reply is one line, ending in CR LF as the controllers' replies do.
            Console.Out.Write(reply & vbCrLf)
            Console.Out.Flush()
            line = Console.In.ReadLine()
        End While
    End Sub

    ''' <summary>
    ''' Answers one command line; the 7250xi joins several commands with ";", answered in order.
    ''' </summary>
    Public Function Answer(ByVal line As String) As String
        Select Case True
            Case line = "PRR?"
                Settle()
                Dim ready As String = If(m_pressure = Target(), "R", "NR")
                Return String.Format(Inv, "{0},{1:0.000000}g,kPa,{2},{3},{4}", ready, m_pressure, m_setPoint, m_mode, m_range.Split(","c)(0))
            Case line = "ARANGE?"
                Return m_range
            Case line.StartsWith("ARANGE=")
                m_range = line.Substring(7)
                Return m_range
            Case line = "VENT=1"
                m_mode = "VENT"
                Return line
            Case line.StartsWith("PS=")
                m_setPoint = Double.Parse(line.Substring(3), Inv)
                m_mode = "CONTROL"
                Return line
        End Select
        Dim replies As New List(Of String)
        For Each part As String In line.Split(";"c)
            Dim cmd As String = part.Trim().TrimStart(":"c)
            Select Case True
                Case cmd = "MEAS?"
                    Settle()
                    replies.Add(m_pressure.ToString("0.0000", Inv))
                Case cmd = "UNIT?"
                    replies.Add("KPA")
                Case cmd = "OUTP:MODE?"
                    replies.Add(m_mode)
                Case cmd = "STAT?"
                    ' Gauge or absolute, as the auto range's last field (G or A) sets it.
                    replies.Add(If(m_range.EndsWith("A"), "ABSOLUTE", "GAUGE"))
                Case cmd = "OUTP:MODE VENT"
                    m_mode = "VENT"
                Case cmd = "OUTP:MODE CONTROL"
                    m_mode = "CONTROL"
                Case cmd = "OUTP:MODE MEAS"
                    m_mode = "MEASURE"
                Case cmd.StartsWith("PRES ")
                    m_setPoint = Double.Parse(cmd.Substring(5), Inv)
            End Select
        Next
        Return If(replies.Count > 0, String.Join(";", replies), "OK")
    End Function

    Private Function Target() As Double
        Select Case m_mode
            Case "CONTROL"
                Return m_setPoint
            Case "VENT"
                Return 0
        End Select
        Return m_pressure
    End Function

    ''' <summary>
    ''' Moves the pressure half way to its target, and onto it once within 0.0005 kPa.
    ''' </summary>
    Private Sub Settle()
        Dim goal As Double = Target()
        m_pressure += (goal - m_pressure) / 2
        If Math.Abs(goal - m_pressure) < 0.0005 Then m_pressure = goal
        WritePressure()
    End Sub

    Private Sub WritePressure()
        Dim lines As New List(Of String)
        If File.Exists("rig.txt") Then lines.AddRange(File.ReadAllLines("rig.txt"))
        lines.RemoveAll(Function(l) l.StartsWith("pressure="))
        lines.Insert(0, "pressure=" & m_pressure.ToString("0.######", Inv))
        File.WriteAllLines("rig.txt", lines)
    End Sub
End Module
