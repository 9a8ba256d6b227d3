<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SerPort = New System.IO.Ports.SerialPort(Me.components)
        Me.InjectorTxt = New System.Windows.Forms.TextBox()
        Me.IgnitionTxt = New System.Windows.Forms.TextBox()
        Me.RPMtxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Stopcmd = New System.Windows.Forms.Button()
        Me.VAFtxt = New System.Windows.Forms.TextBox()
        Me.ECTtxt = New System.Windows.Forms.TextBox()
        Me.TPStxt = New System.Windows.Forms.TextBox()
        Me.Speedtxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ConfigInfo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ColdStart = New System.Windows.Forms.TextBox()
        Me.WarmUp = New System.Windows.Forms.TextBox()
        Me.StartSwitch = New System.Windows.Forms.TextBox()
        Me.IdleOn = New System.Windows.Forms.TextBox()
        Me.ACon = New System.Windows.Forms.TextBox()
        Me.Diags = New System.Windows.Forms.TextBox()
        Me.RunStopInd = New System.Windows.Forms.Label()
        Me.StrtStopDataLog = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FuelRateInst = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FuelRateAvg = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FuelRateTripAvg = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TripDistTxt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TripFuelTxt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'InjectorTxt
        '
        Me.InjectorTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InjectorTxt.Location = New System.Drawing.Point(344, 465)
        Me.InjectorTxt.Name = "InjectorTxt"
        Me.InjectorTxt.Size = New System.Drawing.Size(141, 29)
        Me.InjectorTxt.TabIndex = 0
        '
        'IgnitionTxt
        '
        Me.IgnitionTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgnitionTxt.Location = New System.Drawing.Point(143, 465)
        Me.IgnitionTxt.Name = "IgnitionTxt"
        Me.IgnitionTxt.Size = New System.Drawing.Size(141, 29)
        Me.IgnitionTxt.TabIndex = 1
        '
        'RPMtxt
        '
        Me.RPMtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPMtxt.Location = New System.Drawing.Point(61, 130)
        Me.RPMtxt.Name = "RPMtxt"
        Me.RPMtxt.Size = New System.Drawing.Size(141, 29)
        Me.RPMtxt.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(356, 440)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Injector (mS)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(139, 438)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "IgnitionAdv(deg)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(96, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "RPM"
        '
        'Stopcmd
        '
        Me.Stopcmd.BackColor = System.Drawing.Color.LawnGreen
        Me.Stopcmd.Location = New System.Drawing.Point(236, 37)
        Me.Stopcmd.Name = "Stopcmd"
        Me.Stopcmd.Size = New System.Drawing.Size(168, 23)
        Me.Stopcmd.TabIndex = 9
        Me.Stopcmd.Text = "Start Reading Diag Port"
        Me.Stopcmd.UseVisualStyleBackColor = False
        '
        'VAFtxt
        '
        Me.VAFtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VAFtxt.Location = New System.Drawing.Point(344, 369)
        Me.VAFtxt.Name = "VAFtxt"
        Me.VAFtxt.Size = New System.Drawing.Size(141, 29)
        Me.VAFtxt.TabIndex = 10
        '
        'ECTtxt
        '
        Me.ECTtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ECTtxt.Location = New System.Drawing.Point(449, 130)
        Me.ECTtxt.Name = "ECTtxt"
        Me.ECTtxt.Size = New System.Drawing.Size(146, 29)
        Me.ECTtxt.TabIndex = 11
        '
        'TPStxt
        '
        Me.TPStxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPStxt.Location = New System.Drawing.Point(143, 369)
        Me.TPStxt.Name = "TPStxt"
        Me.TPStxt.Size = New System.Drawing.Size(146, 29)
        Me.TPStxt.TabIndex = 12
        '
        'Speedtxt
        '
        Me.Speedtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Speedtxt.Location = New System.Drawing.Point(257, 130)
        Me.Speedtxt.Name = "Speedtxt"
        Me.Speedtxt.Size = New System.Drawing.Size(146, 29)
        Me.Speedtxt.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 342)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 24)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "VAFM(%)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(474, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 24)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "ECT(degF)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(168, 342)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 24)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "TPS(deg)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(292, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 24)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "MPH"
        '
        'ConfigInfo
        '
        Me.ConfigInfo.Location = New System.Drawing.Point(638, 392)
        Me.ConfigInfo.Multiline = True
        Me.ConfigInfo.Name = "ConfigInfo"
        Me.ConfigInfo.Size = New System.Drawing.Size(157, 204)
        Me.ConfigInfo.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(668, 376)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Configuration Info"
        '
        'ColdStart
        '
        Me.ColdStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColdStart.Location = New System.Drawing.Point(55, 529)
        Me.ColdStart.Name = "ColdStart"
        Me.ColdStart.Size = New System.Drawing.Size(130, 22)
        Me.ColdStart.TabIndex = 24
        Me.ColdStart.Text = "Cold Start"
        '
        'WarmUp
        '
        Me.WarmUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarmUp.Location = New System.Drawing.Point(55, 574)
        Me.WarmUp.Name = "WarmUp"
        Me.WarmUp.Size = New System.Drawing.Size(130, 22)
        Me.WarmUp.TabIndex = 25
        Me.WarmUp.Text = "Warm Up"
        '
        'StartSwitch
        '
        Me.StartSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartSwitch.Location = New System.Drawing.Point(440, 529)
        Me.StartSwitch.Name = "StartSwitch"
        Me.StartSwitch.Size = New System.Drawing.Size(130, 22)
        Me.StartSwitch.TabIndex = 26
        Me.StartSwitch.Text = "Start Switch"
        '
        'IdleOn
        '
        Me.IdleOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdleOn.Location = New System.Drawing.Point(255, 529)
        Me.IdleOn.Name = "IdleOn"
        Me.IdleOn.Size = New System.Drawing.Size(130, 22)
        Me.IdleOn.TabIndex = 27
        Me.IdleOn.Text = "Idle On"
        '
        'ACon
        '
        Me.ACon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ACon.Location = New System.Drawing.Point(255, 574)
        Me.ACon.Name = "ACon"
        Me.ACon.Size = New System.Drawing.Size(130, 22)
        Me.ACon.TabIndex = 28
        Me.ACon.Text = "A/C On"
        '
        'Diags
        '
        Me.Diags.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diags.Location = New System.Drawing.Point(440, 574)
        Me.Diags.Name = "Diags"
        Me.Diags.Size = New System.Drawing.Size(130, 22)
        Me.Diags.TabIndex = 29
        Me.Diags.Text = "Diags OK"
        '
        'RunStopInd
        '
        Me.RunStopInd.AutoSize = True
        Me.RunStopInd.BackColor = System.Drawing.Color.Red
        Me.RunStopInd.Location = New System.Drawing.Point(302, 7)
        Me.RunStopInd.Name = "RunStopInd"
        Me.RunStopInd.Size = New System.Drawing.Size(47, 13)
        Me.RunStopInd.TabIndex = 30
        Me.RunStopInd.Text = "Stopped"
        '
        'StrtStopDataLog
        '
        Me.StrtStopDataLog.BackColor = System.Drawing.Color.Aqua
        Me.StrtStopDataLog.Location = New System.Drawing.Point(255, 66)
        Me.StrtStopDataLog.Name = "StrtStopDataLog"
        Me.StrtStopDataLog.Size = New System.Drawing.Size(131, 23)
        Me.StrtStopDataLog.TabIndex = 32
        Me.StrtStopDataLog.Text = "Start Data Log"
        Me.StrtStopDataLog.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 24)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "MPG (inst)"
        '
        'FuelRateInst
        '
        Me.FuelRateInst.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuelRateInst.Location = New System.Drawing.Point(143, 211)
        Me.FuelRateInst.Name = "FuelRateInst"
        Me.FuelRateInst.Size = New System.Drawing.Size(141, 29)
        Me.FuelRateInst.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(329, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(169, 24)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "MPG(30 sec avg)"
        '
        'FuelRateAvg
        '
        Me.FuelRateAvg.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuelRateAvg.Location = New System.Drawing.Point(339, 211)
        Me.FuelRateAvg.Name = "FuelRateAvg"
        Me.FuelRateAvg.Size = New System.Drawing.Size(146, 29)
        Me.FuelRateAvg.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(79, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 16)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "MPG (trip avg)"
        '
        'FuelRateTripAvg
        '
        Me.FuelRateTripAvg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuelRateTripAvg.Location = New System.Drawing.Point(59, 285)
        Me.FuelRateTripAvg.Name = "FuelRateTripAvg"
        Me.FuelRateTripAvg.Size = New System.Drawing.Size(142, 22)
        Me.FuelRateTripAvg.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(233, 266)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Trip Distance (miles)"
        '
        'TripDistTxt
        '
        Me.TripDistTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripDistTxt.Location = New System.Drawing.Point(236, 285)
        Me.TripDistTxt.Name = "TripDistTxt"
        Me.TripDistTxt.Size = New System.Drawing.Size(142, 22)
        Me.TripDistTxt.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(423, 266)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 16)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Trip Fuel (gallons)"
        '
        'TripFuelTxt
        '
        Me.TripFuelTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripFuelTxt.Location = New System.Drawing.Point(416, 285)
        Me.TripFuelTxt.Name = "TripFuelTxt"
        Me.TripFuelTxt.Size = New System.Drawing.Size(142, 22)
        Me.TripFuelTxt.TabIndex = 41
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 642)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TripFuelTxt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TripDistTxt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.FuelRateTripAvg)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.FuelRateAvg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FuelRateInst)
        Me.Controls.Add(Me.StrtStopDataLog)
        Me.Controls.Add(Me.RunStopInd)
        Me.Controls.Add(Me.Diags)
        Me.Controls.Add(Me.ACon)
        Me.Controls.Add(Me.IdleOn)
        Me.Controls.Add(Me.StartSwitch)
        Me.Controls.Add(Me.WarmUp)
        Me.Controls.Add(Me.ColdStart)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ConfigInfo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Speedtxt)
        Me.Controls.Add(Me.TPStxt)
        Me.Controls.Add(Me.ECTtxt)
        Me.Controls.Add(Me.VAFtxt)
        Me.Controls.Add(Me.Stopcmd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RPMtxt)
        Me.Controls.Add(Me.IgnitionTxt)
        Me.Controls.Add(Me.InjectorTxt)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerPort As System.IO.Ports.SerialPort
    Friend WithEvents InjectorTxt As System.Windows.Forms.TextBox
    Friend WithEvents IgnitionTxt As System.Windows.Forms.TextBox
    Friend WithEvents RPMtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Stopcmd As System.Windows.Forms.Button
    Friend WithEvents VAFtxt As System.Windows.Forms.TextBox
    Friend WithEvents ECTtxt As System.Windows.Forms.TextBox
    Friend WithEvents TPStxt As System.Windows.Forms.TextBox
    Friend WithEvents Speedtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ConfigInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ColdStart As System.Windows.Forms.TextBox
    Friend WithEvents WarmUp As System.Windows.Forms.TextBox
    Friend WithEvents StartSwitch As System.Windows.Forms.TextBox
    Friend WithEvents IdleOn As System.Windows.Forms.TextBox
    Friend WithEvents ACon As System.Windows.Forms.TextBox
    Friend WithEvents Diags As System.Windows.Forms.TextBox
    Friend WithEvents RunStopInd As System.Windows.Forms.Label
    Friend WithEvents StrtStopDataLog As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FuelRateInst As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FuelRateAvg As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FuelRateTripAvg As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TripDistTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TripFuelTxt As System.Windows.Forms.TextBox

End Class
