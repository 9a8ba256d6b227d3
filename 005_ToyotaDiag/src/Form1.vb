Imports System.IO
Imports System.IO.Ports
Public Class Form1
    Public TestMode As Boolean = False
    Public Stopwatch1 As Stopwatch = Stopwatch.StartNew()       ' Used for data formatting synchronization
    Public TimeRes As Double = 1 / Stopwatch.Frequency          ' use to get time resolution
    Public Stopwatch2 As Stopwatch = Stopwatch.StartNew()       ' Used for real time and fuel rate
    Public Const BitTime As Double = 8.192                      ' TIME For one bit denoted in milliseconds
    Public Const Timeout As Integer = 5000                      ' Number of milliseconds to wait before assuming no more port data
    Public StartTime As Double                                  ' Stores ECU time for future reference
    Public RunStop As Boolean = False                           ' keeps track of whether ECU data reading loop should continue
    Public DataLogOn As Boolean = False                         ' Determines if data is to be logged
    Public ComPortSel As String = "auto"                        ' Holds name of COM port to use. Defaults to auto detect
    Public Units As String = "english"                          ' whether to display units in English (US) or metric
    Public InjFlow As Single = 200     ' injector flow in cc/min
    Public Ncyl As Short = 6           ' Number of cylinders
    Public FuelCorr As Single = 1.0    ' Correction factor for fuel delivery
    Public SpeedCorr As Single = 1.0   ' Correction factor for speedometer calibration
    Public LogFileName As String = "C:\tmp\ToyotaDiagLog_" & Format(Now, "yyyyMMddhhmmss") & ".csv"

    Public Sub ReadDiagPortData()
        Dim ColdStartON As Short            ' Trigger for cold start enrichment (on = cold start)
        Dim WarmUpON As Short               ' Trigger for throttle enrichment (on = WOT)
        Dim StartSwON As Short              ' Start switch on if > 0
        Dim IdleSwON As Short               ' Throttle closed is on if > 0
        Dim ACSwON As Short                 ' A/C on if > 0
        Dim DiagCodeSet As Short            ' Set to nonzero value if diag code set
        Dim ByteA As Short                  ' First status byte
        Dim ByteB As Short                  ' Second status byte
        Dim Ignition As Single
        Dim EctDeg As Single
        Dim HalfVoltECT As Single
        Dim Injector As Single
        Dim Throttle As Single
        Dim Rpm As Single
        Dim Speed As Single
        Dim Tps As Single
        Dim Vafm As Single
        Dim Scan1 As Single
        Dim Scan2 As Single
        Dim FuelInst As Single
        Dim FuelAvg As Single
        Dim FuelTrip As Single
        Dim DistTrip As Single
        Dim FuelConsumed As Single
        Dim NewTime As Double
        ' Trip totals are locals and Stopwatch2 restarts here, so every Start begins a new trip
        ' from zero distance and fuel.
        Stopwatch2.Reset()
        Stopwatch2.Start()
        Dim StopWatch2ElapTime As Double = StopWatch2Time()  ' Keeps track of seconds since last data read
        Do While RunStop
            FindPreamble()
            ' Each byte takes 11 bit times on the line. The first data bit of byte n is sampled at
            ' its middle, (16.5 + 11n) bit times after the preamble reference. Example: RPM, byte
            ' 3, is sampled from 49.5 * 8.192 = 405.5 ms.
            Injector = ReadParameter(8, (16.5 + 11 * 0) * BitTime, False) / 10
            Ignition = ReadParameter(8, (16.5 + 11 * 1) * BitTime, False) - 90
            Throttle = (ReadParameter(8, (16.5 + 11 * 2) * BitTime, False) * 100) / 125
            Rpm = ReadParameter(8, (16.5 + 11 * 3) * BitTime, False) * 25
            Vafm = 125 - ReadParameter(8, (16.5 + 11 * 4) * BitTime, False)
            HalfVoltECT = ReadParameter(8, (16.5 + 11 * 5) * BitTime, False)
            ' 255 / 51 = 5.0, so the raw byte spans 0 to 5 V.
            EctDeg = TempECT(HalfVoltECT / 51)
            Tps = ReadParameter(8, (16.5 + 11 * 6) * BitTime, False) / 2
            If Units = "english" Then
                ' 0.62 converts km/h to mi/h. CorrSpeed is applied after the unit choice, so it
                ' scales either unit.
                Speed = ReadParameter(8, (16.5 + 11 * 7) * BitTime, False) * 0.62   ' convert from km/h to mi/h
            Else
                Speed = ReadParameter(8, (16.5 + 11 * 7) * BitTime, False)
            End If
            Speed = Speed * SpeedCorr
            Scan1 = ReadParameter(8, (16.5 + 11 * 8) * BitTime, False)
            Scan2 = ReadParameter(8, (16.5 + 11 * 9) * BitTime, False)
            ByteA = ReadParameter(8, (16.5 + 11 * 10) * BitTime, False)
            ' Only the final byte skips the stop-bit resync, so the loop goes straight back to
            ' FindPreamble for the next frame.
            ByteB = ReadParameter(8, (16.5 + 11 * 11) * BitTime, True)
            ColdStartON = ByteA And 1
            WarmUpON = (ByteA And 2) >> 1
            StartSwON = (ByteB And 1)
            IdleSwON = (ByteB And 2) >> 1
            ACSwON = (ByteB And 4) >> 2
            DiagCodeSet = (ByteB And 32) >> 5

            ' Below 100 RPM, or with the injectors shut while coasting, the fuel rate is near or at
            ' zero, and dividing by it would blow up the reading. The result is distance per unit of
            ' fuel (mpg or km/L).
            If Rpm >= 100 And Injector > 0 Then
                FuelInst = Speed / FuelperHour(Rpm, Injector)
            Else
                FuelInst = 0
            End If
            ' This is an exponential average where each new reading has weight 1/24. Example:
            ' starting from 0, one steady reading of 30 moves it to 1.25.
            FuelAvg = (1 - 1 / 24) * FuelAvg + (1 / 24) * FuelInst
            NewTime = StopWatch2Time()
            ' Speed is per hour and the interval is in seconds. Example: 60 mph for 2 s adds 60 *
            ' 2 / 3600 = 0.033 miles.
            DistTrip = DistTrip + ((Speed * (NewTime - StopWatch2ElapTime)) / 3600)
            FuelConsumed = FuelConsumed + ((FuelperHour(Rpm, Injector) * (NewTime - StopWatch2ElapTime)) / 3600)
            ' The trip figure stays at zero until some fuel has been used.
            If FuelConsumed > 0 Then
                FuelTrip = DistTrip / FuelConsumed
            End If
            StopWatch2ElapTime = NewTime

            InjectorTxt.Text = Format(Injector, "#0.00")
            IgnitionTxt.Text = Format(Ignition, "#0.0")
            RPMtxt.Text = Format(Rpm, "#0")
            VAFtxt.Text = Format(Vafm, "#0.0")
            ECTtxt.Text = Format(EctDeg, "#0.0")
            TPStxt.Text = Format(Tps, "#0.0")
            Speedtxt.Text = Format(Speed, "#0.0")
            FuelRateInst.Text = Format(FuelInst, "#0.0")
            FuelRateAvg.Text = Format(FuelAvg, "#0.0")
            FuelRateTripAvg.Text = Format(FuelTrip, "#0.00")
            TripDistTxt.Text = Format(DistTrip, "#0.00")
            TripFuelTxt.Text = Format(FuelConsumed, "#0.00")

            If ColdStartON = 1 Then
                ColdStart.BackColor = Color.Salmon
                ColdStart.Text = "Cold Start On"
            Else
                ColdStart.BackColor = Color.LightGray
                ColdStart.Text = "Cold Start Off"
            End If
            If WarmUpON = 1 Then
                WarmUp.BackColor = Color.Salmon
                WarmUp.Text = "WarmUp On"
            Else
                WarmUp.BackColor = Color.LightGray
                WarmUp.Text = "WarmUp Off"
            End If
            If StartSwON = 1 Then
                StartSwitch.BackColor = Color.Salmon
                StartSwitch.Text = "Start On"
            Else
                StartSwitch.BackColor = Color.LightGray
                StartSwitch.Text = "Start Off"
            End If
            If IdleSwON = 1 Then
                IdleOn.BackColor = Color.Salmon
                IdleOn.Text = "Throttle Closed"
            Else
                IdleOn.BackColor = Color.LightGreen
                IdleOn.Text = "Throttle Open"
            End If
            If ACSwON = 1 Then
                ACon.BackColor = Color.LightGreen
                ACon.Text = "A/C On"
            Else
                ACon.BackColor = Color.LightGray
                ACon.Text = "A/C Off"
            End If
            If DiagCodeSet = 1 Then
                Diags.BackColor = Color.OrangeRed
                Diags.Text = "Diag Code Set!"
            Else
                Diags.BackColor = Color.LightGreen
                Diags.Text = "No Diag Codes"
            End If
            If DataLogOn = True Then
                ' The file is opened and closed on every frame, so each row is on disk before the
                ' next frame starts. File number 1 is shared with OpenLogFile, which also closes
                ' it.
                FileOpen(1, LogFileName, OpenMode.Append)
                WriteLine(1, StopWatch2Time, DateString, TimeString, Rpm, Speed, EctDeg, Tps, Vafm, Ignition, Injector, ColdStartON, WarmUpON, StartSwON, IdleSwON, ACSwON, DiagCodeSet, FuelInst, FuelTrip, FuelConsumed, DistTrip)
                FileClose(1)
            End If
        Loop
    End Sub

    Public Sub FindPreamble()
        ' Will find a valid start sequence in the Diagnostic Port Data
        ' A valid start sequence starts with a UART "start bit" (CTS going high), then runs for 
        ' at least 15 bit times (122.88 mS). Stopwatch ensures that valid sequence is found and ensures segment for
        ' each byte starts with a start bit
        Dim PeriodHigh As Single
        Dim CurrValue As Single
        Dim LineHigh As Boolean
        Dim ValidStart As Boolean = False
        If TestMode = False Then
            Do While ValidStart = False
                Do While ReadPort(PeriodHigh) = False   ' exit loop when CTS goes high
                    Application.DoEvents()      'wait for line to go high
                Loop
                StartTime = Stopwatch1Time()
                Do
                    CurrValue = PeriodHigh
                    Application.DoEvents()
                    LineHigh = ReadPort(PeriodHigh)
                    ' The preamble only counts if the line is still high 15 bit times (122.88 ms)
                    ' after it rose. The loop then keeps running until the line drops, so the
                    ' timing reference is the falling edge.
                    If ((Stopwatch1Time() - StartTime >= 15 * BitTime) And (LineHigh)) Then
                        ValidStart = True
                    End If
                Loop While LineHigh
                If ValidStart = True Then
                    Exit Do     ' valid preamble found. exit loop
                End If
            Loop
        End If
        Stopwatch1.Reset()
        Stopwatch1.Start()
        ' Stopwatch1 restarts at every frame, so all frame timing is relative to this preamble. In
        ' test mode CurrValue and PeriodHigh are both zero, so StartTime begins 2 ms before the
        ' reset.
        StartTime = Stopwatch1Time() - (1 - CurrValue + 1 - PeriodHigh)   ' Use percent high value to get more accurate start time
    End Sub

    Public Function ReadParameter(ByVal NumBits As Short, ByVal ParamTime As Double, ByVal LastByte As Boolean) As Double
        ' Reads a specific parameter. 
        ' Returns a single value
        ' Numbits = number of significant bits to read
        ' ParamTime = Time in ms after start of preamble to read this parameter.
        ' LastByte denotes whether this is the last byte of the  ECU data stream
        Dim BitVal As Short
        Dim ReadVal As Short = 0             ' Used to store parameter until all bits are read from port
        Dim i As Short
        ' For an 8-bit byte this is 9.5 bit times past the first sample, measured from the
        ' preamble reference. The stop-bit wait starts one bit time earlier and then looks for the
        ' falling edge that ends it.
        Dim BitTimeEnd As Double = StartTime + ParamTime + ((NumBits + 2) - 0.5) * BitTime
        Dim PeriodHigh As Single
        Dim StopBitHigh As Single
        Dim CurrValue As Single
        Dim TimeError As Double

        For i = 0 To NumBits - 1
            Do
                Application.DoEvents()      ' Don't check for value until right time
            Loop Until Stopwatch1Time() - StartTime >= ParamTime + (i * BitTime)
            If ReadPort(PeriodHigh) Then
                BitVal = 1
            Else
                BitVal = 0
            End If
            ' Bits arrive least significant first. Each new bit enters at the top and earlier bits
            ' shift down, so after NumBits passes the first bit read sits in bit 0. For 8 bits the
            ' top weight is 2^7 = 128.
            ReadVal = (ReadVal >> 1) Or (BitVal * (2 ^ (NumBits - 1)))
        Next i
        ReadParameter = ReadVal
        ' Stop Bit
        If TestMode = False Then
            If LastByte = True Then   ' Last Byte includes stop bit
                ' Ignore the last stop bit of the last byte
            Else
                Do Until Stopwatch1Time() >= BitTimeEnd - BitTime
                    Application.DoEvents()
                Loop
                Do
                    CurrValue = StopBitHigh
                    Application.DoEvents()
                Loop While ReadPort(StopBitHigh)
                ' This is how far the edge came from where it was expected, in ms. Each ReadPort
                ' call samples for just over 1 ms, so the low fractions of the last two windows,
                ' read as milliseconds, place the edge inside them. Example: CurrValue 0.8 and
                ' StopBitHigh 0.1 take 1.1 ms off.
                TimeError = Stopwatch1Time() - (BitTimeEnd) - (1 - CurrValue + 1 - StopBitHigh)
                ' Clamp the correction to 4 ms, just under half of BitTime (4.096 ms), so one bad
                ' edge cannot move later samples by a whole bit.
                If Math.Abs(TimeError) > 4 Then
                    TimeError = Math.Sign(TimeError) * 4
                End If
                ' Later ReadParameter calls in this frame are timed from the corrected StartTime,
                ' so parameters must be read in stream order.
                StartTime = StartTime + TimeError
            End If
        End If
    End Function

    Public Function ReadPort(ByRef HiPercent As Single) As Boolean
        ' Function to read the state of the CTS line on the serial port.
        ' Returns the state as true or false. 
        ' Takes multiple samples since the array cannot be read arbitrarily fast
        ' Returns true if more than half the samples are high
        ' Also returns the percent of samples that were high
        Dim i As Short = 0           ' index for samples taken
        Dim NTrue As Short = 0       ' Number of samples that were "high"
        Dim Val As Boolean
        Dim StartTime As Double = Stopwatch1Time()

        Do
            Val = SerPort.CtsHolding
            If Val = True Then
                NTrue = NTrue + 1
            End If
            i = i + 1
        Loop Until Stopwatch1Time() > StartTime + 1.0

        ' A tie counts as high. The loop body runs before its test, so i is at least 1 and the
        ' division below is defined.
        If NTrue >= (i / 2) Then
            ReadPort = True
        Else
            ReadPort = False
        End If
        HiPercent = NTrue / i   ' compute percentage of samples that were true
    End Function
    Public Sub SetupPort(ByVal PortName As String)
        ' Opens the computer serial port for reading.
        ' Connects the Clear to Send  (CTS line) on the Serial port to the TE1(Test Enable-daim) line on the ECU
        ' This port will be polled at regular intervals for the presence and interpretation of 
        ' data bits. 
        ' Configures the port as follows:
        'Baud = 9600
        'Data bits = 8
        ' No parity bits
        ' 1 Stop Bit
        ' No flow control
        'CTS line is used as input state.

        Dim i As Short = 0              ' used as a counter for COM Port ID
        Dim OpenSuccess As Boolean = False
        If PortName = "auto" Then
            ' The first port that opens is used, whether or not the ECU is on it. After 16 failed
            ' attempts the program exits.
            Do While OpenSuccess = False
                Try
                    SerPort.PortName = "COM" & Format(i, "#")
                    SerPort.Open()
                    OpenSuccess = True
                Catch ex As Exception
                    i = i + 1   ' Try to open next port
                End Try
                If i > 15 Then  ' No COM ports found. Exit
                    MsgBox("No serial port found. Check connections and restart.")
                    End
                End If
            Loop
        Else
            Try
                SerPort.PortName = PortName
                SerPort.Open()
            Catch ex As Exception   ' Specified COM Port not found. Exit
                MsgBox("Serial port " + PortName + " not found. Check connections and restart.")
                End
            End Try
        End If
        ' At this point SerPort is open. Now set other parameters
        ConfigInfo.Text = ConfigInfo.Text + vbCrLf + "Using " + SerPort.PortName
        ' DTR is driven high for as long as the port stays open.
        SerPort.DtrEnable = True

    End Sub

    Public Function Stopwatch1Time() As Double
        ' Returns current stopwatch time, converted to milliseconds
        Stopwatch1Time = Stopwatch1.ElapsedTicks * TimeRes * 1000
    End Function

    Public Function StopWatch2Time() As Double
        ' Returns time since last port scan in seconds
        StopWatch2Time = Stopwatch2.ElapsedTicks * TimeRes
    End Function
    Public Function TempECT(ByVal ECTvolts As Single) As Single
        ' Gets ECT temp from bias voltage
        Dim ECTtemp As Single
        ECTvolts = 5 - ECTvolts   'Need to invert volts to match document. Doc goes from 5V at cold to 0V at hot
        ' Neighbouring ranges share their end points and the first matching Case wins, so 0.5 V
        ' uses the first formula. Example: raw 153 gives 3.0 V, inverted to 2.0 V, which gives 20
        ' + 0.4 * 22.22 = 28.9 degC, or 84.0 degF.
        Select Case ECTvolts
            Case 0 To 0.5      ' 80 to 130 degC
                ECTtemp = 80 + (0.5 - ECTvolts) * 100
            Case 0.5 To 0.9
                ECTtemp = 60 + (0.9 - ECTvolts) * 50
            Case 0.9 To 1.5
                ECTtemp = 40 + (1.5 - ECTvolts) * 33.33
            Case 1.5 To 2.4
                ECTtemp = 20 + (2.4 - ECTvolts) * 22.22
            Case 2.4 To 3.4
                ECTtemp = 0 + (3.4 - ECTvolts) * 20
            Case 3.4 To 5
                ECTtemp = -20 + (4.3 - ECTvolts) * 22.22
            Case Else
                ' This is reached only when the inverted voltage falls outside 0 to 5 V. It then
                ' returns that voltage, not a temperature.
                ECTtemp = ECTvolts  ' catches errors
        End Select
        If Units = "english" Then
            TempECT = ECTtemp * 1.8 + 32   ' Convert to degF
        Else
            TempECT = ECTtemp  ' Leave as degC
        End If
    End Function
    Public Function FuelperHour(ByVal rpm As Single, ByVal InjWidth As Single) As Single
        ' Car-specific fuel use - value read in from ToyotaDiag.ini
        ' InjFlow = Injector flow rate in cc/min
        ' Ncyl = Number of cylinders
        ' FuelCorr = Correction factor for particular fuel injector configuration
        Dim FuelConsumed As Single
        Dim FuelPerEngRev As Single
        ' Example: InjFlow 200, Ncyl 6, InjWidth 3 ms gives about 1.59E-5 L per revolution.
        FuelPerEngRev = InjFlow / 60 / 3770 * Ncyl * InjWidth / 1000    ' in Liters
        ' Continuing the example at 2000 RPM: 60 * 2000 * 1.59E-5 = 1.91 L/h, which is 0.50 gal/h.
        ' Any Units value other than "metric" gives gallons.
        FuelConsumed = 60 * rpm * FuelPerEngRev * FuelCorr  ' Volume of fuel in Liters per hour
        If Units = "metric" Then
            FuelperHour = FuelConsumed      ' Units are Liters per hour
        Else
            FuelperHour = FuelConsumed / 3.785  ' Units are gallons per hour
        End If
    End Function
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Initialization
        If InStr(LCase(Command()), "testmode") Then
            TestMode = True
        End If
        ' Units and ComPortSel must be read before the labels are relabelled and before the port
        ' is opened.
        ReadIniFile()   ' Get configuration info
        If Units = "metric" Then
            Label8.Text = "KM/Hr"
            Label6.Text = "ECT(degC)"
            Label3.Text = "KM/L(inst)"
            Label9.Text = "KM/L(30 sec avg)"
            Label10.Text = "KM/L(trip avg)"
            Label12.Text = "Trip Distance (KM)"
            Label13.Text = "Trip Fuel (Liters)"
        End If
        ConfigInfo.Text = "Units = " + Units + vbCrLf + "Inj Flow = " + Str(InjFlow) + vbCrLf + "Num Cyl = " + Str(Ncyl) + vbCrLf + "Fuel Correction =" + Str(FuelCorr) + vbCrLf + "Speed Correction =" + Str(SpeedCorr)
        Me.Show()
        RunStop = False
        SetupPort(ComPortSel)
        Stopcmd.Text = "Start Reading Diag Port"
        Stopcmd.BackColor = Color.LawnGreen
    End Sub

    Private Sub RunStopCmd(ByVal sender As Object, ByVal e As EventArgs) Handles Stopcmd.Click
        If RunStop = True Then
            ' Stop the program
            RunStopInd.BackColor = Color.Red
            RunStopInd.Text = "Stopped"
            Stopcmd.Text = "Start Reading Diag Port"
            Stopcmd.BackColor = Color.LawnGreen
            RunStop = False
        Else
            ' Start the program
            RunStopInd.BackColor = Color.LawnGreen
            RunStopInd.Text = "Running"
            RunStop = True
            Stopcmd.Text = "Stop Reading Diag Port"
            Stopcmd.BackColor = Color.Orange
            ' The read loop runs on the UI thread inside this click handler. It returns only after
            ' a second click, handled through its DoEvents calls, clears RunStop. That check
            ' happens only at the top of the loop, so stopping waits for the current frame.
            ReadDiagPortData()
        End If
    End Sub

    Private Sub StrtStopDataLog_Click(sender As Object, e As EventArgs) Handles StrtStopDataLog.Click
        If DataLogOn = True Then
            DataLogOn = False
            StrtStopDataLog.BackColor = Color.Aqua
            StrtStopDataLog.Text = "Start Data Log"
        Else
            OpenLogFile()
            DataLogOn = True
            StrtStopDataLog.BackColor = Color.Salmon
            StrtStopDataLog.Text = "Stop Data Log"
        End If
    End Sub

    Public Sub OpenLogFile()
        ' Opens log file and writes header if file doesn't exist
        If My.Computer.FileSystem.FileExists(LogFileName) = False Then
            FileOpen(1, LogFileName, OpenMode.Output)
            WriteLine(1, "Timer", "Date", "Time", "Rpm", "MPH", "ECT", "TPS", "VAFM", "Ignition", "Injector", "Cold Start", "Warm-up", "Start Sw", "Idle Sw", "A/C", "Diag Code", "Mpg Inst", "MPG Trip", "Total Fuel", "Total Dist")
            FileClose(1)
        End If
    End Sub

    Public Sub ReadIniFile()
        ' Attempts to open the ToyotaDiag.ini file. 
        ' Reads and parses configuration info
        ' Valid parameters are Comport, Units (english or metric), InjFlow (valid between 100 and 500),
        ' Ncyl (4 to 8), FuelCorr (between .2 and 2), and SpeedCorr (between .3 and 1.8)
        Dim LineStr As String
        Dim SeparatedStr() As String
        Dim ParamName As String
        If FileIO.FileSystem.FileExists("ToyotaDiag.ini") = True Then
            FileOpen(2, "ToyotaDiag.ini", OpenMode.Input)
            Do While Not EOF(2)
                LineStr = LineInput(2)
                ' A line containing an apostrophe anywhere is skipped entirely, not just from the
                ' apostrophe on.
                If InStr(LineStr, "'") = 0 Then ' Nonzero value returned if should be ignored
                    SeparatedStr = LineStr.Split("=")
                    ParamName = Trim(LCase(SeparatedStr(0)))
                    ' Names not listed here are ignored. A later line overrides an earlier one
                    ' with the same name.
                    If ParamName = "comport" Then
                        ComPortSel = LCase(Trim(SeparatedStr(1)))
                    ElseIf ParamName = "units" Then
                        Units = LCase(Trim(SeparatedStr(1)))
                        If Units <> "english" And Units <> "metric" Then   ' Check for illegal values
                            IniFileError("Units", Units)
                        End If
                    ElseIf ParamName = "injflow" Then
                        ' Val reads only a leading number and gives 0 for text, which fails the
                        ' range check below and exits.
                        InjFlow = CSng(Val(SeparatedStr(1)))
                        If InjFlow < 100 Or InjFlow > 500 Then
                            IniFileError("InjFlow", Str(InjFlow))
                        End If
                    ElseIf ParamName = "ncyl" Then
                        Ncyl = CShort(Val(SeparatedStr(1)))
                        If Ncyl < 4 Or Ncyl > 8 Then
                            IniFileError("Ncyl", Str(Ncyl))
                        End If
                    ElseIf ParamName = "fuelcorr" Then
                        FuelCorr = CSng(Val(SeparatedStr(1)))
                        If FuelCorr < 0.2 Or FuelCorr > 2 Then
                            IniFileError("FuelCorr", Str(FuelCorr))
                        End If
                    ElseIf ParamName = "speedcorr" Then
                        SpeedCorr = CSng(Val(SeparatedStr(1)))
                        If SpeedCorr < 0.3 Or SpeedCorr > 1.8 Then
                            IniFileError("SpeedCorr", Str(SpeedCorr))
                        End If
                    End If
                End If
            Loop
        End If
        FileClose(2)
    End Sub

    Public Sub IniFileError(ByVal Paramname As String, ByVal ParamVal As String)
        ' Some parameter in the .ini file didn't work
        MsgBox("Invalid .ini value! " & ParamVal & " is not a valid value for " & Paramname & "." & vbCrLf & "Please correct .ini file. Program will exit")
        End
    End Sub

End Class
