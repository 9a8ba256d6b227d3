' Form1 as the program joins it, on the stand-in ECU of stubs/ecu (loaded with LD_PRELOAD).
Public Class Form1Tests
    ' Injector, ignition, throttle, rpm, airflow, coolant, tps, speed, scan1, scan2, status A, B
    Private Const Frame As String = "30 100 100 40 60 153 50 80 0 0 1 4"
    Private Const FrameBits As Integer = 170            ' one frame and its preamble, in bit times

    ' A new working folder holding the frame file, with the stand-in set to answer to PortName
    Private Function NewWorkFolder(ByVal PortName As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "frame.txt"), Frame)
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("ECU_PORT", PortName)
        Environment.SetEnvironmentVariable("ECU_FRAME", Path.Combine(Folder, "frame.txt"))
        Return Folder
    End Function

    Private Function Shown(ByVal Form As Form1) As String
        Dim Names() As String = {"RPMtxt", "Speedtxt", "ECTtxt", "TPStxt", "VAFtxt", "IgnitionTxt", "InjectorTxt",
                                 "ColdStart", "WarmUp", "StartSwitch", "IdleOn", "ACon", "Diags"}
        Return String.Join("|", Names.Select(Function(Name) Form.Controls(Name).Text))
    End Function

    ' Starts reading, and stops once the form shows Expected or the wait is over; returns what it showed each tick
    Private Function ReadUntilShown(ByVal Form As Form1, ByVal Expected As String) As List(Of String)
        Dim Seen As New List(Of String)
        Dim StartStop As Button = Form.Controls("Stopcmd")
        ' The line runs in real time: wait up to ten frames, the first sync's among them, for one whole frame
        Dim Waited As Stopwatch = Stopwatch.StartNew()
        Dim Ticker As New Timer With {.Interval = 20}
        AddHandler Ticker.Tick, Sub()
                                    Seen.Add(Shown(Form))
                                    If Seen.Last() = Expected Or Waited.Elapsed.TotalMilliseconds > 10 * FrameBits * Form1.BitTime Then
                                        Ticker.Stop()
                                        StartStop.PerformClick()
                                    End If
                                End Sub
        Ticker.Start()
        StartStop.PerformClick()                ' returns once the stop click has ended the read loop
        Return Seen
    End Function

    <Fact>
    Public Sub StartReadsTheFrameAndDataLogWritesIt()
        Dim Folder As String = NewWorkFolder("COM1")
        Dim Expected As String = "1000|49.6|84.0|25.0|65.0|10.0|3.00|Cold Start On|WarmUp Off|Start Off|Throttle Open|A/C On|No Diag Codes"
        Using Form As New Form1
            Form.LogFileName = Path.Combine(Folder, "log.csv")
            Form.Show()
            Assert.EndsWith("Using COM1", Form.Controls("ConfigInfo").Text)
            CType(Form.Controls("StrtStopDataLog"), Button).PerformClick()
            Assert.Contains(Expected, ReadUntilShown(Form, Expected))
            Assert.Equal("Start Reading Diag Port", Form.Controls("Stopcmd").Text)
            Assert.Equal("Stopped", Form.Controls("RunStopInd").Text)
        End Using
        Dim Log() As String = File.ReadAllLines(Path.Combine(Folder, "log.csv"))
        Assert.Single(Log.Where(Function(Line) Line.StartsWith("""Timer""")))
        Assert.StartsWith("""Timer"",""Date"",""Time"",""Rpm"",""MPH"",""ECT""", Log(0))
        Assert.Contains(Log.Skip(1), Function(Row) String.Join(",", Row.Split(","c).Skip(3).Take(13)) = "1000,49.6,83.9984,25,65,10,3,1,0,0,0,1,0")
    End Sub

    <Fact>
    Public Sub WithTheFuelCutEconomyShowsZeroNotInfinity()
        NewWorkFolder("COM1")
        File.WriteAllText("frame.txt", "0 100 100 40 60 153 50 80 0 0 1 4")    ' the injectors shut at 1000 rpm
        Dim Expected As String = "1000|49.6|84.0|25.0|65.0|10.0|0.00|Cold Start On|WarmUp Off|Start Off|Throttle Open|A/C On|No Diag Codes"
        Using Form As New Form1
            Form.Show()
            Assert.Contains(Expected, ReadUntilShown(Form, Expected))
            ' The average may still hold a frame misread before the first sync, but it stays a number
            Assert.Matches("^0\.0\|[0-9]+\.[0-9]$", Form.Controls("FuelRateInst").Text & "|" & Form.Controls("FuelRateAvg").Text)
        End Using
    End Sub

    <Fact>
    Public Sub IniSettingsRelabelTheFormAndNameThePort()
        NewWorkFolder("ecu7")
        File.WriteAllLines("ToyotaDiag.ini", {"ComPort = ECU7", "Units = Metric", "InjFlow = 300", "Ncyl = 4",
                                              "FuelCorr = 1.5", "SpeedCorr = 0.5", "Ncyl = 12 ' twelve is out of range", "Colour = red"})
        Using Form As New Form1
            Form.Show()
            Assert.Equal("ecu7|metric|300|4|1.5|0.5",
                         String.Join("|", Form.ComPortSel, Form.Units, Form.InjFlow, Form.Ncyl, Form.FuelCorr, Form.SpeedCorr))
            Assert.Equal({"KM/Hr", "ECT(degC)", "KM/L(inst)", "KM/L(30 sec avg)", "KM/L(trip avg)", "Trip Distance (KM)", "Trip Fuel (Liters)"},
                         {"Label8", "Label6", "Label3", "Label9", "Label10", "Label12", "Label13"}.Select(Function(Name) Form.Controls(Name).Text))
            Assert.Equal("Units = metric|Inj Flow =  300|Num Cyl =  4|Fuel Correction = 1.5|Speed Correction = .5|Using ecu7",
                         Form.Controls("ConfigInfo").Text.Replace(vbCrLf, "|"))
        End Using
    End Sub

    <Fact>
    Public Sub TempECTInEachUnitInsideAndOutsideItsRanges()
        Using Form As New Form1
            Assert.Equal(84.0, Form.TempECT(3.0), 1)        ' 2.0 V once inverted: 28.9 degC
            Assert.Equal(30.2, Form.TempECT(6.0), 1)        ' -1 V once inverted is no range: -1 comes back
            Form.Units = "metric"
            Assert.Equal(28.9, Form.TempECT(3.0), 1)
            Assert.Equal(-1.0, Form.TempECT(6.0), 1)
        End Using
    End Sub

    <Fact>
    Public Sub FuelperHourInGallonsOrLitres()
        Using Form As New Form1
            Assert.Equal(0.505, Form.FuelperHour(2000, 3), 3)
            Form.Units = "metric"
            Assert.Equal(1.91, Form.FuelperHour(2000, 3), 2)
        End Using
    End Sub
End Class
