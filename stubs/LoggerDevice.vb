' ================================================================================
'   A plain stand-in for the data logger itself (the instrument behind the USB chip).
'   FTD2XX.vb hands it the bytes the PC writes and reads its replies back. It answers
'   every command from its own state, kept in the folder named by the environment
'   variable VSDSP_DEVICE; no variable or no folder means no logger is attached.
'     log1.txt, log2.txt, ...  stored logs, one record a line:
'                              yyyy/MM/dd HH:mm:ss,velo m/s,temp ℃,humi %RH,powerfail 0/1
'     sensor.txt               current readings: temp=25.3 / humi=60.0
'     state.txt                what the PC wrote (key=value lines), defaults when absent
'   Reply frame: STX, code (0 done, 1 bad frame or BCC, 4 rejected, 9 unknown command),
'   comma fields, ETX, BCC, EOT.
' ================================================================================
Imports System.Globalization
Imports System.IO

''' <summary>
''' Answers each command frame from files in the device folder. Write accepts a frame only if it
''' starts with STX and, after its ETX, carries CalcBcc of everything up to that ETX followed by
''' EOT; otherwise the reply code is 1. Any exception thrown while answering, such as a failed Need,
''' a parse error or a missing log file, becomes code 4. Replies are appended to Pending, and Read
''' hands them out up to MaxCount characters, so several replies can queue until read. Each command
''' reloads state.txt over the defaults, and only writing commands rewrite the whole file.
''' </summary>
Module LoggerDevice
    Private Const VERSION As String = "1.00"
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Pending As String = ""

    Private Function Folder() As String
        Return Environment.GetEnvironmentVariable("VSDSP_DEVICE")
    End Function

    Public Function Attached() As Boolean
        Return Folder() <> "" AndAlso Directory.Exists(Folder())
    End Function

    ''' <summary>Takes one frame STX cmd ETX BCC EOT and queues the reply; a lone NAK drops the queue.</summary>
    Public Sub Write(ByVal Data As String)
        If Data = Chr(21) Then Pending = "" : Exit Sub
        Dim e As Integer = InStr(Data, Chr(3))
        Dim code As String
        If Left(Data, 1) <> Chr(2) OrElse e = 0 OrElse Mid(Data, e + 1) <> CalcBcc(Left(Data, e)) & Chr(4) Then
            code = "1"
        Else
            Try
                code = Answer(Mid(Data, 2, e - 2))
            Catch ex As Exception
                code = "4"
            End Try
        End If
        Dim body As String = Chr(2) & code & Chr(3)
        Pending &= body & CalcBcc(body) & Chr(4)
    End Sub

    Public Function Read(Optional ByVal MaxCount As Integer = Integer.MaxValue) As String
        Dim r As String = Left(Pending, MaxCount)
        Pending = Mid(Pending, Len(r) + 1)
        Return r
    End Function

    ''' <summary>The reply text (code and fields) to one command; a rejected value throws.</summary>
    Private Function Answer(ByVal Cmd As String) As String
        Need(Mid(Cmd, 4, 1) = ":")
        Dim arg As String = Mid(Cmd, 5)
        Dim f() As String = arg.Split(","c)
        Dim st As Dictionary(Of String, String) = ReadKeys("state.txt", Defaults())
        Select Case Left(Cmd, 3)
            Case "RID"
                Return String.Join(",", "0", VERSION, LogCount(), st("interval"), st("timer"), st("dateenable"), st("start"),
                                   st("endselect"), st("end"), st("loggingtime"), st("led"), TARGET_DEVICE_NAME)
            Case "RCL"
                Return "0," & Now.AddSeconds(CLng(st("clockoffset"))).ToString("yyyyMMddHHmmss", Inv)
            Case "RLF"
                Dim n As Integer = Num(arg, 1, LogCount())
                Dim recs As List(Of String()) = ReadLog(n)
                Dim first As String = If(recs.Count > 0, recs(0)(0), "000101000000")
                Dim last As String = If(recs.Count > 0, recs.Last()(0), first)
                Dim interval As String = st("interval")
                If recs.Count > 1 Then interval = CLng((Time12(recs(1)(0)) - Time12(first)).TotalSeconds).ToString()
                Return String.Join(",", "0", n, first, last, interval, recs.Count, st("timer"), st("dateenable"), st("start"),
                                   st("endselect"), st("end"), st("loggingtime"), st("led"), "0")
            Case "RLG"
                Return "0" & String.Concat(ReadLog(Num(arg, 1, LogCount())).Select(Function(r) "," & String.Join(",", r)))
            Case "RMT", "RMH"
                Return "0," & Scaled(ReadKeys("sensor.txt", New Dictionary(Of String, String))(If(Cmd.StartsWith("RMT"), "temp", "humi")), 10)
            Case "RTC", "RHC"
                If arg <> "" Then Num(arg, 0, 9)
                Return "0," & st(If(Cmd.StartsWith("RTC"), "tempcoefs", "humicoefs"))
            Case "ELF"
                For Each p As String In Directory.GetFiles(Folder(), "log*.txt")
                    File.Delete(p)
                Next
                Return "0"
            Case "WCL"
                st("clockoffset") = Math.Round((DateTime.ParseExact(arg, "yyyyMMddHHmmss", Inv) - Now).TotalSeconds).ToString()
            Case "WLL"
                st("led") = Num(arg, 0, 2)
            Case "WLG"
                Need(f.Length = 7)
                st("interval") = Num(f(0), 1, 9999)
                st("timer") = Num(f(1), 0, 1)
                st("dateenable") = Num(f(2), 0, 1)
                st("start") = Time12(f(3)).ToString("yyMMddHHmmss", Inv)
                st("endselect") = Num(f(4), 0, 9)
                st("end") = Time12(f(5)).ToString("yyMMddHHmmss", Inv)
                st("loggingtime") = Num(f(6), 0, 9999)
            Case "WST"
                st("sampletime") = Num(arg, 1, 9999)
            Case "OCT", "OCH"
                st(If(Cmd.StartsWith("OCT"), "tempmode", "humimode")) = Num(arg, 0, 1)
            Case "WTC", "WHC"
                Need(f.Length = 16)
                Num(f(0), 0, 9)
                For i As Integer = 1 To 15 Step 3
                    Num(f(i), -9999, 9999)
                    Need(f(i + 1).Length = 8 AndAlso f(i + 2).Length = 8)
                    UInt32.Parse(f(i + 1), NumberStyles.AllowHexSpecifier)
                    UInt32.Parse(f(i + 2), NumberStyles.AllowHexSpecifier)
                Next
                st(If(Cmd.StartsWith("WTC"), "tempcoefs", "humicoefs")) = arg
            Case "TCI", "HCI"
                Dim key As String = If(Cmd.StartsWith("TCI"), "tempcoefs", "humicoefs")
                st(key) = Defaults()(key)
            Case Else
                Return "9"
        End Select
        ' Only the writing commands reach here.
        File.WriteAllLines(Path.Combine(Folder(), "state.txt"), st.Select(Function(kv) kv.Key & "=" & kv.Value))
        Return "0"
    End Function

    Private Function Defaults() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"interval", "1"}, {"timer", "0"}, {"dateenable", "0"}, {"start", "000101000000"}, {"endselect", "0"},
            {"end", "000101000000"}, {"loggingtime", "1"}, {"led", "1"}, {"clockoffset", "0"},
            {"tempcoefs", InitialCoefs(-20, 0, 20, 40, 60)}, {"humicoefs", InitialCoefs(0, 20, 40, 60, 80)},
            {"sampletime", "10"}, {"tempmode", "0"}, {"humimode", "0"}}
    End Function

    ''' <summary>Type 0 and five entries (point x10, a = 1, b = 0) as WTC/WHC send them.</summary>
    Private Function InitialCoefs(ParamArray Points() As Integer) As String
        Return "0" & String.Concat(Points.Select(Function(p) "," & (p * 10).ToString("0000") & "," & GetHexString(1) & "," & GetHexString(0)))
    End Function

    Private Function ReadKeys(ByVal FileName As String, ByVal Keys As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim p As String = Path.Combine(Folder(), FileName)
        If File.Exists(p) Then
            For Each line As String In File.ReadAllLines(p)
                Dim i As Integer = line.IndexOf("="c)
                If i > 0 Then Keys(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
            Next
        End If
        Return Keys
    End Function

    Private Function LogCount() As Integer
        Dim n As Integer = 0
        While File.Exists(Path.Combine(Folder(), "log" & (n + 1) & ".txt"))
            n += 1
        End While
        Return n
    End Function

    ''' <summary>Log n's records as RLG sends them: time yyMMddHHmmss, speed x100, temp x10, humi x10, power fail.</summary>
    Private Function ReadLog(ByVal n As Integer) As List(Of String())
        Dim recs As New List(Of String())
        For Each line As String In File.ReadAllLines(Path.Combine(Folder(), "log" & n & ".txt"))
            If line.Trim() = "" Then Continue For
            Dim f() As String = line.Split(","c)
            Need(f.Length = 5)
            recs.Add({DateTime.ParseExact(f(0).Trim(), "yyyy/MM/dd HH:mm:ss", Inv).ToString("yyMMddHHmmss", Inv),
                      Scaled(f(1), 100), Scaled(f(2), 10), Scaled(f(3), 10), Num(f(4).Trim(), 0, 1).ToString()})
        Next
        Return recs
    End Function

    Private Function Scaled(ByVal Value As String, ByVal Factor As Integer) As String
        Return CInt(Decimal.Parse(Value.Trim(), NumberStyles.Float, Inv) * Factor).ToString(Inv)
    End Function

    Private Function Time12(ByVal Text As String) As DateTime
        Return DateTime.ParseExact(Text, "yyMMddHHmmss", Inv)
    End Function

    Private Function Num(ByVal Text As String, ByVal Min As Integer, ByVal Max As Integer) As Integer
        Dim v As Integer = Integer.Parse(Text, NumberStyles.AllowLeadingSign, Inv)
        Need(v >= Min AndAlso v <= Max)
        Return v
    End Function

    Private Sub Need(ByVal Ok As Boolean)
        If Not Ok Then Throw New FormatException()
    End Sub
End Module
