Imports System.IO
Imports MelreZo

''' <summary>Each job of the main window, driven through its controls against the interface stand-in.</summary>
Public Class WindowTests

    ''' <summary>
    ''' The panel turning green within three seconds marks the interface as found. The connected
    ''' label's colour must then hold for 2.5 seconds, which shows that the blinking stops once the
    ''' interface is found.
    ''' </summary>
    <Fact>
    Sub Start_FindsTheInterface()
        Using f = Open()
            Assert.True(Pump(Function() f.Panel1.BackColor = Color.Green, 3))
            Assert.Equal("Connected to DPC-11 interface", f.TextBox3.Text)
            ' The colour is read once, so the next check compares against whatever steady colour
            ' the label settled on rather than a fixed value.
            Dim shown = f.connected.ForeColor
            Assert.False(Pump(Function() f.connected.ForeColor <> shown, 2.5), "the label keeps blinking")
        End Using
        ' Another USBXpress device comes first; the interface is the second.
        Using f = Open()
            ' The variable is set only while this second window is open and is cleared in Finally,
            ' so later tests see the default device list even if an assertion throws.
            Environment.SetEnvironmentVariable("SIUSBXP_DEVICES", "2")
            Try
                Assert.True(Pump(Function() f.Panel1.BackColor = Color.Green, 3))
                f.Connect.PerformClick()
                ' Connecting must still reach the completion text with two devices present; the
                ' label's own text is the failure message, showing where it stopped.
                Assert.True(Pump(Function() f.connected.Text = "Servo Connection is Complete."), f.connected.Text)
            Finally
                Environment.SetEnvironmentVariable("SIUSBXP_DEVICES", Nothing)
            End Try
        End Using
    End Sub

    <Fact>
    Sub Start_WithoutInterface_StaysRedAndBlinks()
        ' The value is set before Open so the start-up search already sees it, and it is cleared
        ' in Finally so other tests are unaffected.
        Environment.SetEnvironmentVariable("SIUSBXP_DEVICES", "0")
        Try
            Using f = Open()
                ' Waiting first for blue and then for red shows the label alternates rather than
                ' sitting in one colour, while the panel stays red throughout.
                Assert.True(Pump(Function() f.connected.ForeColor = Color.Blue, 3))
                Assert.True(Pump(Function() f.connected.ForeColor = Color.Red, 3))
                Assert.Equal(Color.Red, f.Panel1.BackColor)
            End Using
        Finally
            Environment.SetEnvironmentVariable("SIUSBXP_DEVICES", Nothing)
        End Try
    End Sub

    <Fact>
    Sub Connect_LoadsTheServosBlockIntoTheOptions()
        ' Each edited index feeds one option checked below: index 15 at 50 selects RadioButton10,
        ' index 27 at 3 selects RadioButton20, index 35 at 80 selects RadioButton4, and index 0 at
        ' 5 selects RadioButton24.
        Dim block = Factory()
        block(0) = 5 ' CCW
        block(15) = 50
        block(27) = 3
        block(35) = 80
        Using f = Connected(block)
            ' A full progress bar, enabled option groups and a disabled Connect button together
            ' mark a finished connection.
            Assert.Equal(100, f.ProgressBar1.Value)
            Assert.True(f.GroupBox5.Enabled AndAlso f.GroupBox12.Enabled AndAlso f.Button6.Enabled AndAlso f.SAVE.Enabled)
            Assert.False(f.Connect.Enabled)
            Assert.True(f.RadioButton10.Checked, "speed 50%")
            Assert.True(f.RadioButton20.Checked, "dead band 3")
            Assert.True(f.RadioButton4.Checked, "soft start 80")
            Assert.True(f.RadioButton24.Checked, "CCW")
            Assert.Equal("CCW", f.Direction.Text)
        End Using
    End Sub

    <Fact>
    Sub Connect_WithoutServo_GivesUpAfterTimer2()
        ' The servo is removed before Open and restored in Finally, because later tests connect
        ' expecting one.
        SetServo(False)
        Try
            Using f = Open()
                f.Connect.PerformClick()
                ' Connect is disabled at once while the attempt runs; the ten-second limit leaves
                ' room for the give-up.
                Assert.False(f.Connect.Enabled)
                Assert.True(Pump(Function() f.connected.Text = "Please check your servo connection.", 10))
                ' After giving up, the window is back in its unconnected state: Connect is on,
                ' Button6 is off and the progress bar is 0.
                Assert.True(f.Connect.Enabled)
                Assert.False(f.Button6.Enabled)
                Assert.Equal(0, f.ProgressBar1.Value)
            End Using
        Finally
            SetServo(True)
        End Try
    End Sub

    <Fact>
    Sub LiveReadings_ShowTheTelemetry()
        Using f = Connected()
            ' The three labels are polled until they agree together, since they fill from the
            ' periodic reading rather than at connect time.
            Assert.True(Pump(Function() f.Label5.Text = "7.4" AndAlso f.Label6.Text = "0" AndAlso f.Label7.Text = "0"))
            Assert.Equal("528", f.Servo_firmware_version.Text)
            Assert.Equal("1500", f.pulse_in.Text)
            Assert.Equal("14", f.Inputvolts1.Text)
            Assert.Equal("116", f.Inputvolts2.Text)

            ' A read that begins on a frame's first byte shows that frame.
            LeaveOneFrame(f)
            Try
                ' Clearing Label5 first means "7.4" must come from the read that Timer1 starts
                ' here, not from an earlier one.
                f.Label5.Text = ""
                f.Timer1.Start()
                Assert.True(Pump(Function() f.Label5.Text = "7.4", 1), "the frame at the first byte read")
            Finally
                SetServo(True)
            End Try
        End Using
    End Sub

    <Fact>
    Sub LiveReadings_ServoLost_EndsTheConnection()
        Using f = Connected()
            ' Losing the servo mid-session must end the connection by itself within five seconds,
            ' without any click.
            SetServo(False)
            Try
                Assert.True(Pump(Function() f.connected.Text = "Please check your servo connection.", 5))
                Assert.True(f.Connect.Enabled)
                Assert.False(f.SAVE.Enabled OrElse f.GroupBox5.Enabled)
            Finally
                SetServo(True)
            End Try
        End Using
    End Sub

    <Fact>
    Sub ManualDrive_PresetsSliderAndGyroRange()
        Using f = Connected()
            ' The checked points fit (pulse − 1500) / 10: Button4 sends 1800 and shows 30, and
            ' dragging to 2100 shows 60.
            f.Button4.PerformClick()
            Assert.True(Pump(Function() f.Label7.Text = "30"), f.Label7.Text)
            Assert.Equal(1800, ServoPulse())
            f.Button5.PerformClick()
            Assert.True(Pump(Function() f.Label7.Text = "-30"), f.Label7.Text)
            Drag(f.Manual, 2100)
            Assert.True(Pump(Function() f.Label7.Text = "60"), f.Label7.Text)
            Assert.Equal("2100", f.Label4.Text)

            Engineering(f)
            ' Gyro relabels the buttons 460 to 1060 in steps of 150, narrows Manual to that range
            ' and sends its 760 centre.
            f.CheckBox2.Checked = True
            Assert.Equal("Gyro", f.CheckBox2.Text)
            Assert.Equal({"460", "610", "760", "910", "1060"}, {f.Button1.Text, f.Button5.Text, f.Button2.Text, f.Button4.Text, f.Button3.Text})
            Assert.Equal(460, f.Manual.Minimum)
            Assert.Equal(1060, f.Manual.Maximum)
            Assert.Equal(760, ServoPulse())
            f.Button3.PerformClick()
            Assert.Equal(1060, ServoPulse())
            ' Changing direction, or toggling CheckBox3 on and off, leaves Manual at 760 in Gyro
            ' rather than moving it to a normal-range value.
            f.RadioButton24.Checked = True
            Assert.Equal(760, f.Manual.Value)
            f.CheckBox3.Checked = True
            f.CheckBox3.Checked = False
            Assert.Equal(760, f.Manual.Value)
            ' Leaving Gyro restores Button3's 2100 label and Manual's 2100 top, and sends 1500.
            f.CheckBox2.Checked = False
            Assert.Equal("Nomal", f.CheckBox2.Text)
            Assert.Equal("2100", f.Button3.Text)
            Assert.Equal(2100, f.Manual.Maximum)
            Assert.Equal(1500, ServoPulse())
        End Using
    End Sub

    <Fact>
    Sub AutoDrive_SweepAndStepRunUntilStop()
        Using f = Connected()
            ' Checking START turns its caption into STOP. The sweep must reach both 900 and 2100,
            ' each within three seconds.
            f.START.Checked = True
            Assert.Equal("STOP", f.START.Text)
            Assert.True(Pump(Function() ServoPulse() = 900, 3))
            Assert.True(Pump(Function() ServoPulse() = 2100, 3))
            f.START.Checked = False
            Assert.Equal("START", f.START.Text)
            ' Manual must stay still for 1.5 seconds after unchecking, which shows the sweep has
            ' stopped.
            Dim stopped = f.Manual.Value
            Wait(1.5)
            Assert.Equal(stopped, f.Manual.Value)

            ' Back from Gyro, Manual's top is TrackBar2's 2100, and the fast step of 32 divides
            ' neither way.
            f.CheckBox2.Checked = True
            f.CheckBox2.Checked = False
            ' With Step1, the run must still cross 2000 and then land exactly on TrackBar2's value
            ' and on TrackBar1's value.
            f.Step1.Checked = True
            f.START.Checked = True
            Assert.True(Pump(Function() f.Manual.Value > 2000, 5))
            ' HScrollBar1 is moved while the run is going, and the run must carry on through both
            ' end values.
            Drag(f.HScrollBar1, 500)
            Assert.True(Pump(Function() f.Manual.Value = f.TrackBar2.Value, 5))
            Assert.True(Pump(Function() f.Manual.Value = f.TrackBar1.Value, 5))
            Assert.True(Pump(Function() f.Manual.Value > 1500, 5))
            f.START.Checked = False
            stopped = f.Manual.Value
            Wait(0.5)
            Assert.Equal(stopped, f.Manual.Value)
            ' The stopped value also equals the last pulse sent, so no step is still pending after
            ' STOP.
            Assert.Equal(stopped, ServoPulse())
        End Using
    End Sub

    <Fact>
    Sub TurnDirection_SetsBit0AndSwapsTheEndPoints()
        Using f = Connected()
            ' With Setting2 on and HScrollBar2 at 100, byte 0 is 4 and indices 1 and 9 hold 114
            ' and 199.
            f.Setting2.Checked = True
            Drag(f.HScrollBar2, 100)
            Dim block = ServoBlock()
            Assert.Equal({4, 114, 199}, At(block, 0, 1, 9))
            ' CCW sets bit 0 of byte 0 (4 becomes 5) and swaps indices 1 and 9 (114 and 199 trade
            ' places).
            f.RadioButton24.Checked = True
            Assert.Equal("CCW", f.Direction.Text)
            block = ServoBlock()
            Assert.Equal({5, 199, 114}, At(block, 0, 1, 9))
            ' Apply in CCW takes the boxes (117 and 205) as they stand; turning back swaps them.
            f.Button15.PerformClick()
            ' Turning back clears bit 0 (5 becomes 4), yet the order stays 199, 114.
            f.RadioButton23.Checked = True
            block = ServoBlock()
            Assert.Equal({4, 199, 114}, At(block, 0, 1, 9))
        End Using
    End Sub

    <Fact>
    Sub Options_ReachTheServoWithTheNextSend()
        Using f = Connected()
            ' Button2 carries all four options at once: indices 15, 27, 31 and 35 receive 50, 5,
            ' 128 and 80.
            f.RadioButton10.Checked = True
            f.RadioButton17.Checked = True
            f.RadioButton4.Checked = True
            f.RadioButton21.Checked = True
            f.Button2.PerformClick()
            Dim block = ServoBlock()
            Assert.Equal({50, 5, 128, 80}, At(block, 15, 27, 31, 35))
            ' RadioButton22 is checked without another Button2 click, and index 31 must then read
            ' 0.
            f.RadioButton22.Checked = True
            Assert.Equal(0, ServoBlock()(31))
        End Using
    End Sub

    <Fact>
    Sub FailSafe_FlagsAndPosition()
        Using f = Connected()
            Engineering(f)
            f.Fail_Safe.Checked = True
            f.FS_Start.Checked = True
            ' Byte 0 is a sum of flags: base 4, Fail_Safe adds 64 and FS_Start adds 32, giving
            ' 100; clearing FS_Start leaves 68.
            Assert.Equal(4 + 64 + 32, ServoBlock()(0))
            f.FS_Start.Checked = False
            Assert.Equal(4 + 64, ServoBlock()(0))
            f.Fail_Safe.Checked = False
            ' The cleared Fail_Safe flag is checked only after Button2 sends.
            f.Button2.PerformClick()
            Assert.Equal(4, ServoBlock()(0))

            ' CheckBox1 disables GroupBox2 and sets indices 1, 9 and 15 to 215, 215 and 10;
            ' unchecking it restores 199, 199 and 20.
            f.CheckBox1.Checked = True
            Assert.False(f.GroupBox2.Enabled)
            Dim block = ServoBlock()
            Assert.Equal({215, 215, 10}, At(block, 1, 9, 15))
            f.CheckBox1.Checked = False
            Assert.True(f.GroupBox2.Enabled)
            block = ServoBlock()
            Assert.Equal({199, 199, 20}, At(block, 1, 9, 15))
        End Using
    End Sub

    <Fact>
    Sub EpaWizard_CentreLeftRightToCompleted()
        Using f = Connected()
            Engineering(f)
            f.TabControl1.SelectedTab = f.TabPage2
            f.Setting.Checked = True
            ' The wizard runs centre, LEFT, RIGHT, each step confirmed by Button9. At the centre,
            ' EPA 2231 shows 16.6; after that step EPA's top becomes 1190, and 700 shows 74.
            Assert.True(Pump(Function() Messages.Contains("Will begin setting up for EPA_Center."), 3))
            Drag(f.EPA, 2231)
            Assert.Equal("16.6", f.Label16.Text)
            f.Button9.PerformClick()
            Assert.Equal("LEFT", f.Label17.Text)
            Assert.Equal(1190, f.EPA.Maximum)
            Drag(f.EPA, 700)
            Assert.Equal("74", f.Label16.Text)
            f.Button9.PerformClick()
            Assert.Equal("RIGHT", f.Label17.Text)
            Drag(f.EPA, 500)
            f.Button9.PerformClick()
            ' On completion Setting unchecks itself and Manual is re-enabled, leaving 56, 8, 183
            ' and 131 at indices 1, 4, 5 and 9.
            Assert.True(Pump(Function() Messages.Contains("Completed."), 3))
            Assert.False(f.Setting.Checked)
            Assert.True(f.Manual.Enabled)
            Dim block = ServoBlock()
            Assert.Equal({56, 8, 183, 131}, At(block, 1, 4, 5, 9))
        End Using
    End Sub

    <Fact>
    Sub EpaWizard_SkipKeepsTheOldPointsAndResetCentres()
        Using f = Connected()
            Engineering(f)
            f.TabControl1.SelectedTab = f.TabPage2
            f.Setting.Checked = True
            Drag(f.EPA, 2231)
            ' Skipping every step with Button13 keeps 199 at indices 1 and 9 and puts 0 at index
            ' 5.
            f.Button13.PerformClick()
            Assert.Equal("LEFT", f.Label17.Text)
            f.Button13.PerformClick()
            f.Button13.PerformClick()
            Assert.True(Pump(Function() Messages.Contains("Completed."), 3))
            Dim block = ServoBlock()
            Assert.Equal({199, 8, 0, 199}, At(block, 1, 4, 5, 9))

            f.Setting.Checked = True
            ' Button12's reset is sent by Button2 and gives 88 at both indices 1 and 9.
            f.Button12.PerformClick()
            Assert.True(Pump(Function() Messages.Contains("EPA Reset"), 3))
            f.Button2.PerformClick()
            block = ServoBlock()
            Assert.Equal({88, 8, 0, 88}, At(block, 1, 4, 5, 9))
        End Using
    End Sub

    <Fact>
    Sub EpaBoxes_LeftCentreRightTakeOverFromManual()
        Using f = Connected()
            Engineering(f)
            ' CheckBox3, CheckBox5 and CheckBox4 each hand control from Manual to EPA with their
            ' own top: 109, 100 and 3156, the last starting at 2048. Dragging EPA under CheckBox4
            ' leaves the pulse at 1500.
            f.CheckBox3.Checked = True
            Assert.True(f.EPA.Enabled AndAlso Not f.Manual.Enabled)
            Assert.Equal(109, f.EPA.Maximum)
            Assert.Equal("34", f.Label16.Text)
            f.CheckBox3.Checked = False
            Assert.True(f.Manual.Enabled AndAlso Not f.EPA.Enabled)
            f.CheckBox5.Checked = True
            Assert.Equal(100, f.EPA.Maximum)
            Assert.Equal("34", f.Label16.Text)
            f.CheckBox5.Checked = False
            f.CheckBox4.Checked = True
            Assert.Equal(3156, f.EPA.Maximum)
            Assert.Equal(2048, f.EPA.Value)
            Drag(f.EPA, 2300)
            Assert.Equal(1500, ServoPulse())
            f.CheckBox4.Checked = False
            Assert.True(f.Manual.Enabled)
        End Using
    End Sub

    <Fact>
    Sub EpaPanel_SlidersTypedValuesMultiplierAndReset()
        Using f = Connected()
            f.Setting2.Checked = True
            ' With Setting2, HScrollBar2 at 100 shows 117 in TextBox18, and HScrollBar4 at 190 is
            ' echoed in TextBox20.
            Assert.True(f.HScrollBar3.Enabled AndAlso Not f.GroupBox2.Enabled)
            Drag(f.HScrollBar2, 100)
            Assert.Equal("117", f.TextBox18.Text)
            Drag(f.HScrollBar3, 150)
            Drag(f.HScrollBar4, 190)
            Assert.Equal("190", f.TextBox20.Text)
            Dim block = ServoBlock()
            Assert.Equal({114, 8, 114, 171}, At(block, 1, 4, 5, 9))

            ' With NumericUpDown1 at 3 and typed values 100 and 1000, Apply rewrites TextBox19 to
            ' 384, disables itself, and writes the listed bytes at indices 16 to 19, 32 and 33.
            f.NumericUpDown1.Value = 3
            f.TextBox18.Text = "100"
            f.TextBox19.Text = "1000"
            f.Button15.PerformClick()
            Assert.Equal("384", f.TextBox19.Text)
            Assert.False(f.Button15.Enabled)
            block = ServoBlock()
            Assert.Equal({65, 249}, At(block, 1, 9))
            Assert.Equal({21, 84, 234, 172, 30, 0}, At(block, 16, 17, 18, 19, 32, 33))
            ' An empty TextBox18 is refilled with 88 on Apply.
            f.TextBox18.Text = ""
            f.Button15.PerformClick()
            Assert.Equal("88", f.TextBox18.Text)
            Engineering(f)
            f.TabControl1.SelectedTab = f.TabPage2
            ' Button7 is enabled by hand before the click; TextBox17 then shows 3, the
            ' NumericUpDown1 value set above.
            f.Button7.Enabled = True
            f.Button7.PerformClick()
            Assert.Equal("3", f.TextBox17.Text)

            ' Button8 unchecks Setting2 and disables the sliders, putting 175 at indices 1 and 9
            ' and 0 at index 5.
            f.Button8.PerformClick()
            Assert.True(Pump(Function() Messages.Contains("EPA Reset"), 3))
            Assert.False(f.Setting2.Checked OrElse f.HScrollBar2.Enabled)
            block = ServoBlock()
            Assert.Equal({175, 8, 0, 175}, At(block, 1, 4, 5, 9))
            Assert.Equal({14, 56, 241, 200, 22, 0}, At(block, 16, 17, 18, 19, 32, 33))
        End Using
    End Sub

    <Fact>
    Sub WriteAllAndReadServo()
        ' Index 1 starts at 150 so that the later read-back has a known value to match.
        Dim given = Factory()
        given(1) = 150
        Using f = Connected(given)
            f.RadioButton4.Checked = True
            ' Write All must put 6 in byte 0 and RadioButton4's 80 at index 35.
            f.Button6.PerformClick()
            Assert.True(Pump(Function() Messages.Contains("Write All completed."), 3))
            Dim block = ServoBlock()
            Assert.Equal({6, 80}, At(block, 0, 35))

            ' After switching to CCW, reading the servo gives 4, 10, 150 and 199 at indices 0, 35,
            ' 1 and 9, and selects RadioButton1.
            f.RadioButton24.Checked = True
            f.Button11.PerformClick()
            Assert.True(Pump(Function() Messages.Contains("Servo Parameter Read completed."), 3))
            Assert.True(f.RadioButton1.Checked)
            block = ServoBlock()
            Assert.Equal({4, 10, 150, 199}, At(block, 0, 35, 1, 9))
        End Using
    End Sub

    <Fact>
    Sub SaveAndOpen_AnHbpFileBringsTheOptionsBack()
        Dim name = Path.Combine(Path.GetTempPath(), "MelreZoTest.HBP")
        Dim block = Factory()
        block(1) = 150
        block(15) = 120
        block(27) = 4
        Using f = Connected(block)
            Accept(f.SaveFileDialog1, name)
            Assert.True(Pump(Function() Messages.Contains("Save file was completed."), 3))
            Dim saved = File.ReadAllBytes(name)
            ' A saved file is 58 bytes long, and indices 0, 1, 15 and 27 match the connected
            ' block.
            Assert.Equal(58, saved.Length)
            Assert.Equal({4, 150, 120, 4}, At(saved, 0, 1, 15, 27))

            ' The options are changed before opening, so only the load can bring back
            ' RadioButton13 and RadioButton19 and check Direction.
            f.RadioButton6.Checked = True
            f.RadioButton16.Checked = True
            f.RadioButton24.Checked = True
            Accept(f.OpenFileDialog1, name)
            Assert.True(Pump(Function() Messages.Contains("File load has completed."), 3))
            Assert.True(f.RadioButton13.Checked, "speed 120")
            Assert.True(f.RadioButton19.Checked, "dead band 4")
            Assert.True(f.Direction.Checked)
            Assert.Equal({4, 150, 199}, At(ServoBlock(), 0, 1, 9))
        End Using
        File.Delete(name)
    End Sub

    <Fact>
    Sub EngineeringView_CodeShowsAndHidesTheTabs()
        Using f = Open()
            ' Only the tenth click on the connected label reveals TextBox15; clicks 1 to 9 must
            ' leave it hidden.
            For n = 1 To 10
                Click(f.connected)
                Assert.Equal(n = 10, f.TextBox15.Visible)
            Next
            ' The first text keeps the tabs visible, and Button14 then puts 1 in TextBox8; the
            ' second text hides both the tabs and TextBox15.
            f.TextBox15.Text = "valdania"
            Assert.True(f.TabControl1.Visible)
            f.Button14.PerformClick()
            Assert.Equal("1", f.TextBox8.Text)
            f.TextBox15.Text = "rcd"
            Assert.False(f.TabControl1.Visible OrElse f.TextBox15.Visible)
        End Using
    End Sub

    <Fact>
    Sub Dialogs_OkClosesWithOk()
        ' ShowDialog blocks, so a timer started beforehand clicks OK from inside the dialog's
        ' message loop. The result must be OK and the dialog hidden afterwards.
        For Each dialog As Form In {New Dialog1(), New Dialog2()}
            Dim ok = dialog.Controls.Find("OK_Button", True).Single()
            Dim press As New Timer With {.Interval = 100}
            AddHandler press.Tick, Sub() CType(ok, Button).PerformClick()
            press.Start()
            Assert.Equal(DialogResult.OK, dialog.ShowDialog())
            press.Dispose()
            Assert.False(dialog.Visible)
        Next
    End Sub
End Class
