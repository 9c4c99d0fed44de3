' Reads a servo parameter block from bufRP into the shared write array and shows it in the option
' controls. The user can then change the block through the EPA scroll bar and the option buttons.
' Every outgoing change follows one path: fields in write(128) to write(185) are set, their sum
' goes into 186 and 187, 188 gets &H58, and SI_Write sends the array from write(0) on gHandle. EPA
' calibration is a step sequence in EPAC (0 manual, 1 centre, 2 left, 3 right, 4 done), advanced
' by Setting and Button9 and read by EPA_Scroll, with 201 to 204 holding copies of end-point bytes
' between steps. Timer2 counts toward a connection timeout.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the 58 bytes bufRP(0..57) into write(128..185) and echoes them to TextBox2 as a comma
    ''' list and to RichTextBox1 one per line, so bufRP must already hold the read data. It then
    ''' sets the option controls from selected fields. The three loops write the same values, so
    ''' write ends the same as after one pass, while TextBox2, which is not cleared, gains three
    ''' copies of the list.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim i As Integer = 0
        RichTextBox1.Text = ""
        For i = 0 To 57
            TextBox2.Text = TextBox2.Text & bufRP(i) & ","
            RichTextBox1.Text = RichTextBox1.Text & bufRP(i) & vbCr
            write(128 + i) = bufRP(i)
        Next
        For i = 0 To 57
            TextBox2.Text = TextBox2.Text & bufRP(i) & ","
            RichTextBox1.Text = RichTextBox1.Text & bufRP(i) & vbCr
            write(128 + i) = bufRP(i)
        Next
        For i = 0 To 57
            TextBox2.Text = TextBox2.Text & bufRP(i) & ","
            RichTextBox1.Text = RichTextBox1.Text & bufRP(i) & vbCr
            write(128 + i) = bufRP(i)
        Next
        ' Maps write(163) back onto five options by band, and the values EPA_Scroll writes for
        ' them (10, 20, 50, 80, 254) each fall in their own band. For example 50 fails < 21 but
        ' passes < 51, selecting RadioButton3. A value of 256 or more selects nothing.
        If write(163) < 11 Then
            RadioButton1.Checked = True
        ElseIf write(163) < 21 Then
            RadioButton2.Checked = True
        ElseIf write(163) < 51 Then
            RadioButton3.Checked = True
        ElseIf write(163) < 81 Then
            RadioButton4.Checked = True
        ElseIf write(163) < 256 Then
            RadioButton5.Checked = True
        End If
        ' Same banding for write(143); RadioButton6 to 9 write 10, 20, 30 and 40, each inside its
        ' own band. Checking one of them here raises its CheckedChanged handler below, which
        ' rewrites write(143) and sends the block.
        If write(143) < 11 Then
            RadioButton6.Checked = True
        ElseIf write(143) < 21 Then
            RadioButton7.Checked = True
        ElseIf write(143) < 31 Then
            RadioButton8.Checked = True
        ElseIf write(143) < 41 Then
            RadioButton9.Checked = True
        ElseIf write(143) < 51 Then
            RadioButton10.Checked = True
        ElseIf write(143) < 61 Then
            RadioButton11.Checked = True
        ElseIf write(143) < 81 Then
            RadioButton12.Checked = True
        ElseIf write(143) < 121 Then
            RadioButton13.Checked = True
        ElseIf write(143) < 182 Then
            RadioButton14.Checked = True
        ElseIf write(143) < 256 Then
            RadioButton15.Checked = True
        End If
        ' The buttons are not in numeric order: 2 selects RadioButton18, 3 RadioButton20, 4
        ' RadioButton19 and 5 RadioButton17, the same mapping EPA_Scroll uses when writing. Values
        ' below 2 select RadioButton16; 6 or more selects nothing.
        If write(155) < 2 Then
            RadioButton16.Checked = True
        ElseIf write(155) < 3 Then
            RadioButton18.Checked = True
        ElseIf write(155) < 4 Then
            RadioButton20.Checked = True
        ElseIf write(155) < 5 Then
            RadioButton19.Checked = True
        ElseIf write(155) < 6 Then
            RadioButton17.Checked = True
        End If

        ' For values below 256, integer division by 64 leaves bits 6 and 7, and a result of 1 or 3
        ' means bit 6 is set, the &H40 that EPA_Scroll adds for Fail_Safe. Example: 69 (&H45) \ 64
        ' = 1, so Fail_Safe is checked.
        If write(128) \ 64 = 1 Or write(128) \ 64 = 3 Then
            Fail_Safe.Checked = True
            write(201) = write(129)
            write(202) = write(137)
        Else
            Fail_Safe.Checked = False
            write(202) = write(129)
            write(201) = write(137)
        End If
        ' Bit 0 is the &H1 that EPA_Scroll adds when Direction is unchecked; with 69, Mod 2 gives
        ' 1 and Direction is cleared.
        If write(128) Mod 2 = 0 Then
            write(201) = write(129)
            write(202) = write(137)
            Direction.Checked = True
        Else
            write(202) = write(129)
            write(201) = write(137)
            Direction.Checked = False
        End If
        ' Saves the read centre bytes and end points into 201 to 204, the slots the EPA steps
        ' restore from. The two lines after run whichever branch was taken above, so 201 and 202
        ' end as copies of 129 and 137.
        write(203) = write(132)
        write(204) = write(133)
        write(201) = write(129)
        write(202) = write(137)
        ' awrite runs with Timer1 stopped, and Timer1 stays stopped after this handler until
        ' something such as Button12 starts it again.
        Timer1.Stop()
        awrite()
        Timer1.Stop()
        awrite()
        MessageBox.Show("Servo Parameter Read completed.", "Message")

    End Sub

    ''' <summary>
    ''' Completes a mode change: the loop makes a single SI_SetFlowControl call, on its last pass,
    ''' then resets b, ccc and the progress bar and disables the editing controls. Timer3 stops
    ''' itself, so this body runs once per Start.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        For i = 0 To 3
            If i = 3 Then
                SI_SetFlowControl(gHandle, 0, 0, 1, 0, 0, 0)
            End If
        Next
        b = 0
        ccc = 0
        ProgressBar1.Value = 0
        Button6.Enabled = False
        Button11.Enabled = False
        SAVE.Enabled = False
        OPEN.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False
        GroupBox8.Enabled = False
        GroupBox9.Enabled = False
        GroupBox12.Enabled = False
        Timer3.Stop()
        MessageBox.Show("RC mode change is complete.", "Message")

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub ProgressBar1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Each tick adds 5 to k, so the 16th tick after k = 0 reaches 80 and the servo is treated as
    ''' absent. The equality test only matches if k moves in steps of 5 from 0. On timeout the
    ''' handle is closed, Timer13 starts, Connect is enabled and editing controls are disabled.
    ''' ProgressBar1 shows k each tick, so it must accept values up to 75.
    ''' </summary>
    Private Sub Timer2_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        k = k + 5
        TextBox5.Text = (k)

        If k = 80 Then
            k = 0
            Timer2.Stop()
            Timer1.Stop()
            connected.Text = "Please check your servo connection."
            Timer13.Start()
            SI_Close(gHandle)
            b = 0
            ccc = 0
            ProgressBar1.Value = 0
            ProgressBar1.Value = 0
            Connect.Enabled = True
            If Connect.Enabled = False Then
                Connect.BackColor = Color.Goldenrod
            Else : Connect.BackColor = Color.Transparent
            End If
            Button6.Enabled = False
            Button11.Enabled = False
            SAVE.Enabled = False
            OPEN.Enabled = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False

        End If
        ProgressBar1.Value = k

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the parameter block from the controls and sends it on each scroll of the EPA bar.
    ''' Order: command byte write(128), the field for the current EPAC step, option values,
    ''' checksum, two sends, then a recomputation of the step fields, which therefore go out with
    ''' the next send. Timer1 is stopped on entry and not restarted here.
    ''' </summary>
    Private Sub EPA_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles EPA.Scroll

        Timer1.Stop()
        Dim i, j, k As Integer
        Dim flag As Integer = 0

        a4 = a4 + 1
        RichTextBox2.Text = ""
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        ' Base command byte is 4 normally and 6 once after SA is set to 1, since SA is cleared
        ' here so the next scroll goes back to 4. It is 8 whenever RC is 1, which overrides both.
        If SA = 0 Then
            write(128) = 4
        End If
        If SA = 1 Then
            write(128) = 6
            SA = 0
        End If
        If RC = 1 Then
            write(128) = 8
        End If
        ' While Setting is checked the direction bit is left out; otherwise &H1 is added when
        ' Direction is unchecked. Example: base 4, Direction unchecked and Fail_Safe checked gives
        ' 4 + 1 + &H40 = 69.
        If Setting.Checked = True Then
        Else
            If (Direction.Checked = True) Then
                write(128) += 0
            Else
                write(128) += &H1
            End If

        End If
        If (Fail_Safe.Checked = True) Then
            write(128) = write(128) + &H40
        End If
        If (FS_Start.Checked = True) Then
            write(128) = write(128) + &H20
        End If
        ' Manual mode sends 5 * Manual.Value split into high and low bytes, since * binds before \
        ' and Mod. Manual = 1500 gives 7500, so 148 = 29 and 149 = 76.
        If EPAC = 0 Then
            write(148) = 5 * Manual.Value \ 256
            write(149) = 5 * Manual.Value Mod 256
        End If

        ' Centre step: the scroll value goes to 132/133 (2048 gives 8 and 0), and 148/149 get
        ' &H1D/&H4C, the same pair manual mode sends for Manual = 1500.
        If EPAC = 1 Then

            write(132) = EPA.Value \ 256
            write(133) = EPA.Value Mod 256
            write(148) = &H1D
            write(149) = &H4C
            TextBox9.Text = EPA.Value
        End If
        If EPAC = 2 Then

            ' Left step: the bar runs reversed, so the angle is Maximum/10 - 9 - Value/10 + 34,
            ' scaled by 3.7524/1.2 and offset by -100. At the start, Value = Maximum - 90, the
            ' angle is 34 and the result about 34 / 1.2 * 3.7524 - 100 ≈ 6.3, before conversion to
            ' the element type of write. write(199) keeps a copy of the value stored in 137.
            write(199) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100

            write(137) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100
            Label16.Text = EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34


            ' &H11/&H94 are 17 and 148, the split of 4500, which manual mode would send for Manual
            ' = 900.
            write(148) = &H11
            write(149) = &H94
            TextBox11.Text = (write(137))
        End If
        If EPAC = 3 Then

            ' Right step: the angle is Value/10 with the same scaling. Value = Minimum = 340 gives
            ' 34 and about 6.3, and 1090 gives 109 / 1.2 * 3.7524 - 100 ≈ 240.8. write(198) keeps
            ' a copy of write(129).
            write(198) = (EPA.Value / 10) / 1.2 * 3.7524 - 100
            write(129) = (EPA.Value / 10) / 1.2 * 3.7524 - 100
            write(148) = &H29
            write(149) = 0
            Label16.Text = EPA.Value / 10
            TextBox13.Text = write(129)
        End If
        ' Options are written back as fixed values, each inside the band Button11 uses for the
        ' same button, so the selection survives a read followed by a write, although a read value
        ' such as 30 in write(163) comes back as 50.
        If RadioButton1.Checked = True Then
            write(163) = (&HA)
        End If
        If RadioButton2.Checked = True Then
            write(163) = (&H14)
        End If
        If RadioButton3.Checked = True Then
            write(163) = (&H32)
        End If
        If RadioButton4.Checked = True Then
            write(163) = (&H50)
        End If
        If RadioButton5.Checked = True Then
            write(163) = (&HFE)
        End If
        If RadioButton16.Checked = True Then
            write(155) = 1
        End If
        If RadioButton18.Checked = True Then
            write(155) = 2
        End If
        If RadioButton20.Checked = True Then
            write(155) = 3
        End If
        If RadioButton19.Checked = True Then
            write(155) = 4
        End If
        If RadioButton17.Checked = True Then
            write(155) = 5
        End If
        ' Checksum: the plain sum of write(128..185), split high and low into 186 and 187, then
        ' &H58 in 188. Example: a sum of 1000 stores 3 and 232. Every field change that should go
        ' out in this send must come before this loop.
        k = 128
        j = 0
        i = 0
        For k = 128 To 185
            j = j + write(k)
        Next k
        write(186) = j \ 256
        write(187) = j Mod 256

        write(188) = &H58
        ' Sends the block twice; the 189 passed with write(0) matches indexes 0 to 188, which
        ' include the checksum and the byte at 188. i counts the sends and ends at 2 for the test
        ' at the end of the method.
        For k = 0 To 1

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
            i = i + 1
        Next k
        If EPAC = 1 Then

            write(132) = EPA.Value \ 256
            write(133) = EPA.Value Mod 256


            ' Shows the centre offset from 2048 in display units: 2231 gives 183 / 18.322 ≈ 9.99,
            ' times 1.66666 ≈ 16.6. EPAlo keeps the unscaled offset, which Button9 uses to size
            ' the left and right ranges.
            Label16.Text = Math.Round((EPA.Value - 2048) / 18.322 * 1.66666, 1)
            EPAlo = (EPA.Value - 2048) / 18.322
        End If
        If EPAC = 2 Then

            write(199) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100

            write(137) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100
            Label16.Text = EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34
            ' With EPAP = 2 the centre bytes come back from the copy in 203/204 instead of the
            ' scroll position.
            If (EPAP = 2) Then
                write(132) = write(203)
                write(133) = write(204)
            End If
        End If
        If EPAC = 3 Then

            write(198) = (EPA.Value / 10) / 1.2 * 3.7524 - 100
            write(129) = (EPA.Value / 10) / 1.2 * 3.7524 - 100
            write(148) = &H29
            write(149) = 0
            Label16.Text = EPA.Value / 10
            ' With EPAP = 3 the left end point comes back from the copy in 202.
            If (EPAP = 3) Then
                write(137) = write(202)
            End If

        End If

        ' RC = 1 stops both timers and passes RC into flow control. Otherwise, after the two sends
        ' and only in manual mode with a5 = 0, Timer7 starts.
        If RC = 1 Then
            Timer1.Stop()
            Timer7.Stop()
            SI_SetFlowControl(gHandle, 0, 0, RC, 0, 0, 0)
            TextBox1.Text = "dfdfssdfsdfs"
            i = 0
        ElseIf i = 2 And a5 = 0 And RC = 0 And EPAC = 0 Then
            If RC = 0 Then
                Timer7.Start()
            End If
            i = 0
        End If
    End Sub

    ''' <summary>
    ''' Resets EPA: back to manual mode (EPAC 0), controls restored, Timer1 restarted. write(143)
    ''' takes the value last kept in EPAW, the centre 132/133 becomes 8/0 (2048), and both end
    ''' points and their copies 201/202 become &amp;H58. Setting.Checked = False raises
    ''' Setting_CheckedChanged when Setting was checked.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        EPAC = 0
        Setting.Enabled = True
        Setting.Checked = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        CheckBox5.Enabled = False
        a5 = 0
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox7.Enabled = True
        GroupBox8.Enabled = True
        CheckBox1.Enabled = True
        GroupBox9.Enabled = True
        GroupBox12.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        EPA.Enabled = False
        Manual.Enabled = True
        Button9.Enabled = False
        Button13.Enabled = False
        Label17.Text = "CENTER"
        Timer1.Start()
        Label14.Text = "LEFT"
        Label15.Text = "RIGHT"
        Label16.Text = "CENTER"
        write(143) = EPAW
        write(132) = &H8
        write(133) = &H0
        write(129) = &H58
        write(137) = &H58
        write(201) = &H58
        write(202) = &H58
        MessageBox.Show("EPA Reset", "Message")
    End Sub

    ''' <summary>
    ''' When checked, starts calibration at the centre step (EPAC = 1) and narrows the controls to
    ''' EPA, Button9, Button13 and Button12; when cleared, restores the manual controls. The limits
    ''' in 144 to 147 depend on the firmware version text: for 528 they scale with NumericUpDown1,
    ''' otherwise fixed bytes are used.
    ''' </summary>
    Private Sub Setting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setting.CheckedChanged

        If Setting.Checked = True Then
            If Servo_firmware_version.Text = 528 Then

                ' Limits are ±1820 per NumericUpDown1 unit, the negative one stored as 16-bit
                ' two's complement by adding 65536. With 1: 1820 gives 7 and 28; -1820 becomes
                ' 63716, giving 248 and 228.
                eppos = 1820.0 * NumericUpDown1.Value
                epneg = -1820.0 * NumericUpDown1.Value
                epneg = 65536 + epneg
                write(144) = (eppos \ 256)
                write(145) = (eppos Mod 256)
                write(146) = (epneg \ 256)
                write(147) = (epneg Mod 256)
            Else
                write(128) = &H4
                write(144) = 15
                write(145) = 202
                write(146) = 0
                write(147) = 48
            End If
            Timer1.Stop()
            MessageBox.Show("Will begin setting up for EPA_Center.", "EPA")
            Label17.Text = "CENTER"
            EPAC = 1
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False
            EPA.Enabled = True
            Setting.Enabled = False
            Manual.Enabled = False
            Button9.Enabled = True
            Button13.Enabled = True
            Button12.Enabled = True
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False

            EPA.Enabled = True
            ' The centre range is 948 to 3257 around 2048; at 948 the label formula gives -1100 /
            ' 18.322 * 1.66666 ≈ -100.1.
            EPA.Maximum = 3257
            EPA.Minimum = 948
            EPA.Value = 2048
            EPA.LargeChange = 110
            EPA.SmallChange = 5
            Label14.Text = -100
            Label15.Text = 100
            Label16.Text = Math.Round((EPA.Value - 2048) / 18.322 * 1.66666, 1)
            EPAlo = (EPA.Value - 2048) / 18.322
            ' Keeps the current centre and end points in 203/204 and 201/202 before the centre
            ' bytes are overwritten with 2048 (8 and 0), so EPA_Scroll and the last Button9 step
            ' can use the saved values.
            write(203) = write(132)
            write(204) = write(133)
            write(201) = write(129)
            write(202) = write(137)

            write(132) = EPA.Value \ 256
            write(133) = EPA.Value Mod 256

            Butt2()
        End If

        ' Runs both when the user clears Setting and when Button12 or the last Button9 step clear
        ' it in code.
        If Setting.Checked = False Then
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True
            EPA.Enabled = False
            Manual.Enabled = True
            Button12.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Advances calibration one step per click: centre (1) to left (2), left to right (3), right to
    ''' finished (4). EPAC 4 and 0 match no branch, so a click then does nothing.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If EPAC = 1 Then
            MessageBox.Show("Will begin setting up for EPA_Left.", "EPA")
            EPAC = 2
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            CheckBox1.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False
            Manual.Enabled = False
            Button13.Enabled = False
            EPA.Enabled = True

            EPA.Maximum = 1090
            EPA.Minimum = 340

            ' The left range shifts with the centre offset EPAlo: up to 13 the maximum is 1090 +
            ' 10 * EPAlo (EPAlo = -20 gives 890, EPAlo = 5 gives 1140), and above 13 it is capped
            ' at 1220, the formula's value at 13.
            If (EPAlo < -10) Then
                EPA.Maximum = 1090 + EPAlo * 10
                EPA.Minimum = 340
            ElseIf (EPAlo > 13) Then
                EPA.Maximum = 1220
            Else
                EPA.Maximum = 1090 + (EPAlo * 10)
            End If

            ' Starting at Maximum - 90 makes the angle in EPA_Scroll 34, the same start as the
            ' right step.
            EPA.Value = EPA.Maximum - 90
            Label14.Text = EPA.Maximum / 10 - 9
            Label15.Text = EPA.Minimum / 10
            Label16.Text = EPA.Maximum / 10 - EPA.Value / 10 + 34
            EPA.LargeChange = 100
            EPA.SmallChange = 5
            Label17.Text = "LEFT"
            Butt2()
            a5 = 1
        ElseIf EPAC = 2 Then
            MessageBox.Show("Will begin setting up for EPA_Right.", "EPA")
            EPAC = 3
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox1.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False
            EPA.Enabled = True
            Manual.Enabled = False
            EPA.Maximum = 1090
            EPA.Minimum = 340
            ' Mirror of the left step: the maximum is 1090 - 10 * EPAlo (EPAlo = 5 gives 1040),
            ' capped at 1220 when EPAlo is below -13. The bar starts at Minimum, angle 34.
            If (EPAlo > 10) Then
                EPA.Maximum = 1090 - EPAlo * 10
                EPA.Minimum = 340
            ElseIf (EPAlo < -13) Then
                EPA.Maximum = 1220
            Else
                EPA.Maximum = 1090 - (EPAlo * 10)
            End If

            EPA.Value = EPA.Minimum
            Label14.Text = EPA.Minimum / 10
            Label15.Text = EPA.Maximum / 10 - 9
            Label16.Text = EPA.Value / 10
            EPA.LargeChange = 100
            EPA.SmallChange = 5
            Label17.Text = "RIGHT"
            Butt2()
            a5 = 1
        ElseIf (EPAC = 3) Then
            MessageBox.Show("Completed.", "EPA")
            Setting.Enabled = True
            Setting.Checked = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            a5 = 0
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            CheckBox1.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True
            EPA.Enabled = False
            Manual.Enabled = True
            Button9.Enabled = False
            Button13.Enabled = False
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            Label17.Text = "CENTER"
            Label14.Text = "LEFT"
            Label15.Text = "RIGHT"
            Label16.Text = "CENTER"
            ' Sets the manual control back to 760 when CheckBox2 is checked, otherwise 1500.
            Manual.Value = If(CheckBox2.Checked, 760, 1500)
            EPAC = 4
            ' Captures the calibrated values in 201 to 204, then puts the end points back into 129
            ' and 137 by Direction: CW keeps them in place, CCW swaps them.
            write(201) = write(129)
            write(202) = write(137)
            write(203) = write(132)
            write(204) = write(133)
            If Direction.Checked Then
                Direction.Text = "CW"
                write(129) = write(201)
                write(137) = write(202)
            Else
                Direction.Text = "CCW"
                write(129) = write(202)
                write(137) = write(201)
            End If

            Butt2()
        End If

    End Sub

    ''' <summary>
    ''' Stores 10 in write(143) and in EPAW, which Button12 later restores, then recomputes the
    ''' checksum as EPA_Scroll does and sends the block four times. The handler does not test
    ''' Checked, so it also runs when this button is cleared.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged

        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        Dim i, j, k As Integer

        k = 128
        j = 0
        i = 0

        write(143) = &HA
        EPAW = &HA

        For k = 128 To 185
            j = j + write(k)
        Next k
        write(186) = j \ 256
        write(187) = j Mod 256
        write(188) = &H58

        If CheckBox1.Checked = True Then
        End If

        ' RichTextBox2 is not cleared here, so each run appends another 58 values; EPA_Scroll is
        ' where it is cleared.
        For a3 = 128 To 185
            RichTextBox2.Text += Str(write(a3))
            RichTextBox2.Text += vbCr
        Next

        For k = 0 To 3

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        Next k

    End Sub

    ''' <summary>
    ''' Same sequence as RadioButton6_CheckedChanged, with 20 (&amp;H14) in write(143) and EPAW.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged

        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        Dim i, j, k As Integer

        k = 128
        j = 0
        i = 0

        write(143) = &H14
        EPAW = 20

        For k = 128 To 185
            j = j + write(k)
        Next k
        write(186) = j \ 256
        write(187) = j Mod 256
        write(188) = &H58

        If CheckBox1.Checked = True Then
        End If

        For a3 = 128 To 185
            RichTextBox2.Text += Str(write(a3))
            RichTextBox2.Text += vbCr
        Next

        For k = 0 To 3

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        Next k

    End Sub

    ''' <summary>
    ''' Same sequence as RadioButton6_CheckedChanged, with 30 (&amp;H1E) in write(143) and EPAW.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged

        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        Dim i, j, k As Integer

        k = 128
        j = 0
        i = 0

        write(143) = &H1E
        EPAW = 30

        For k = 128 To 185
            j = j + write(k)
        Next k
        write(186) = j \ 256
        write(187) = j Mod 256
        write(188) = &H58

        If CheckBox1.Checked = True Then
        End If

        For a3 = 128 To 185
            RichTextBox2.Text += Str(write(a3))
            RichTextBox2.Text += vbCr
        Next

        For k = 0 To 3

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        Next k

    End Sub

    ''' <summary>
    ''' Same sequence as RadioButton6_CheckedChanged, with 40 (&amp;H28) in write(143) and EPAW.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged

        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        Dim i, j, k As Integer

        k = 128
        j = 0
        i = 0

        write(143) = &H28
        EPAW = 40

        For k = 128 To 185
            j = j + write(k)
        Next k
        write(186) = j \ 256
        write(187) = j Mod 256
        write(188) = &H58

        If CheckBox1.Checked = True Then
        End If

        For a3 = 128 To 185
            RichTextBox2.Text += Str(write(a3))
            RichTextBox2.Text += vbCr
        Next

        For k = 0 To 3

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        Next k

    End Sub
End Class
