' Partial Form2 code that builds and sends a shared write byte buffer to the USB interface through
' gHandle, and drives the EPA setup and reset screens. The preset radio buttons store a value at
' write(143), add a two-byte checksum over write(128) to write(185), and send the block. Button13
' steps EPAC through centre, left and right capture while it enables and disables the form's
' groups. Button8 and the scroll bars map on-screen values into write(129), write(137), write(132)
' and write(133), and most paths stop Timer1 before calling awrite. Timer12 and Timer13 poll the
' attached devices until one reports the expected product string.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires on uncheck as well as check, and the handler never tests Checked, so
    ''' leaving this button also re-sends the block with 50. The five handlers below repeat these
    ''' steps with other values.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        ' The value is stored before the checksum loop, so the checksum covers it.
        write(143) = 50
        EPAW = 50
        ' Sums the 58 bytes write(128) to write(185); for example, a sum of 5000 is stored as 19
        ' in write(186) and 136 in write(187), because 19 * 256 = 4864.
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        ' write(188) is set after the sum, so it is not part of the checksum.
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        ' Appends each summed byte to RichTextBox2 on its own line; the text grows with every send
        ' and is never cleared here.
        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        ' Passes the buffer from write(0) with a count of 189, so write(0) to write(188) go out,
        ' trailer included. The send is repeated four times.
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next

    End Sub


    Private Sub RadioButton11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        ' Same sequence as the 50 preset, storing 60.
        write(143) = 60
        EPAW = 60
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        ' Same sequence, storing 80.
        write(143) = 80
        EPAW = 80
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next
    End Sub

    Private Sub RadioButton13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        ' Same sequence, storing 120.
        write(143) = 120
        EPAW = 120
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next
    End Sub

    ''' <summary>
    ''' Unlike the 50 to 120 presets, this handler and the 254 one leave Timer1 running.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        write(143) = 180
        EPAW = 180
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next
    End Sub

    Private Sub RadioButton15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim j As Integer
        Dim sum As Integer

        j = 128
        sum = 0
        write(143) = 254
        EPAW = 254
        For j = 128 To 185
            sum = sum + write(j)
        Next
        write(186) = sum \ 256
        write(187) = sum Mod 256
        write(188) = 88


        If (CheckBox1.Checked) Then

        End If

        For a3 = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text + Str(write(a3))
            RichTextBox2.Text = RichTextBox2.Text + ControlChars.Cr
        Next
        For j = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        Next
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox2.Checked Then
            Manual.Value = 460
            awrite()
            Timer1.Stop()
        Else
            Manual.Value = 900
            awrite()
            Timer1.Stop()
        End If

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' EPAC selects the step. 1 captures centre and opens the left step, 2 captures left and opens
    ''' the right step, and 3 captures right and restores the form. Any other value, including the 4
    ''' set at the end, makes a press do nothing.
    ''' </summary>
    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If EPAC = 1 Then
            'End center
            write(132) = write(203)
            write(133) = write(204)
            ' Copies the two bytes from write(203) and write(204) to write(132) and write(133),
            ' then turns them into EPAlo. For example, 8 and 183 give 2231, and (2231 - 2048) /
            ' 18.322 = 9.99, which CInt rounds to 10.
            EPAlo = CInt(((write(203) * 256 + write(204)) - 2048) / 18.322)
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
            EPA.Enabled = True


            ' The left slider range depends on EPAlo. Below -10 the maximum is lowered, for
            ' example -20 gives 890. Above 13 it is fixed at 1220. Otherwise EPAlo 10 gives 1190.
            EPA.Maximum = 1090
            EPA.Minimum = 340
            If EPAlo < -10 Then
                EPA.Maximum = 1090 + (EPAlo * 10)
                EPA.Minimum = 340
            ElseIf EPAlo > 13 Then
                EPA.Maximum = 1220
            Else : EPA.Maximum = 1090 + (EPAlo * 10)
            End If


            ' Maximum is set before Value so the new value fits the range. With a maximum of 1190
            ' the value is 1100; Label14 shows 110, Label15 shows 34, and Label16 shows 119 - 110
            ' + 34 = 43.
            EPA.Value = EPA.Maximum - 90

            Label14.Text = EPA.Maximum / 10.0 - 9
            Label15.Text = EPA.Minimum / 10.0
            Label16.Text = (EPA.Maximum / 10.0) - (EPA.Value / 10.0) + 34
            EPA.LargeChange = 10
            EPA.SmallChange = 1


            Label17.Text = "LEFT"
            Butt2()

            a5 = 1

        ElseIf EPAC = 2 Then
            'End LEFT
            write(137) = write(206)
            ' Stores the left end from write(206) into write(137) before moving on. EPAlo from the
            ' centre step is reused for the right range.
            MessageBox.Show("Will begin setting up for EPA_Right.", "EPA")
            EPAC = 3
            EPAP = 3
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


            EPA.Maximum = 1000
            EPA.Minimum = 340
            ' The mirror of the left rule with the sign flipped. EPAlo 10 falls in the last branch
            ' and gives 1090 - 100 = 990, and below -13 the maximum is 1220.
            If EPAlo > 10 Then
                EPA.Maximum = 1090 - (EPAlo * 10)
                EPA.Minimum = 340
            ElseIf EPAlo < -13 Then
                EPA.Maximum = 1220
            Else : EPA.Maximum = 1090 - (EPAlo * 10)
            End If

            ' The right slider starts at its minimum. With 990 the labels read 34, 90 and 34.
            EPA.Value = EPA.Minimum
            Label14.Text = EPA.Minimum / 10.0
            Label15.Text = EPA.Maximum / 10.0 - 9
            Label16.Text = EPA.Value / 10.0
            EPA.LargeChange = 10
            EPA.SmallChange = 1

            Label17.Text = "RIGHT"
            Butt2()


            a5 = 1
        ElseIf EPAC = 3 Then
            'End RIGHT
            write(129) = write(201)


            ' By this point write(201) has been copied into write(129) as the right end.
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
            ' Sends the manual position back to the centre, 1500 or 760 in Gyro, after the right end
            ' point is stored.
            Manual.Value = If(CheckBox2.Checked, 760, 1500)
            ' EPAC 4 matches no branch, so further presses have no effect until EPAC is set again
            ' elsewhere; Button8 sets it to 0.
            EPAC = 4
            EPAP = 4
            Butt2()


        End If

    End Sub

    Private Sub Button10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.CheckedChanged
        ' Runs on both check and uncheck, closing gHandle either way.
        SI_Close(gHandle)

    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub connected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub ProgressBar1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The device count is written into gNumDevices and shown in TextBox8.
        SI_GetNumDevices(gNumDevices)
        TextBox8.Text = gNumDevices
    End Sub


    ''' <summary>
    ''' Polls for the interface. Each device's product string is read in turn. It is compared
    ''' after each byte is appended, so the test succeeds only when the text built so far exactly
    ''' equals the expected name.
    ''' </summary>
    Private Sub Timer12_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        SI_GetNumDevices(gNumDevices)
        sbuf(10) = ""
        If gNumDevices > 0 Then
            ' Device indices run from 0 to gNumDevices - 1, and buf4 is refilled for each one.
            For a = 0 To (gNumDevices - 1)
                sbuf(10) = ""
                SI_GetProductString(a, buf4(0), 0)
                ' The literal is 39 characters long, so a match can only occur at i = 38, when all
                ' 39 bytes read agree.
                For i = 0 To 38
                    sbuf(10) = sbuf(10) & Chr(buf4(i))
                    TextBox8.Text = "nhy"
                    If "valdania_bl_servo_interface_model_#_001" = sbuf(10) Then
                        cNumDevices = a

                        TextBox3.Text = "Connected to DPC-11 interface"
                        Panel1.BackColor = Color.Green
                        ' Stopping the timer does not leave the loops; the remaining characters
                        ' and devices are still read and still set Panel1's colour.
                        Timer12.Stop()
                    Else
                        Panel1.BackColor = Color.Red

                    End If
                Next


            Next a
        Else
            ' With no devices, each tick toggles the connected label between blue and red and
            ' closes gHandle.
            If connected.ForeColor = Color.Blue Then
                connected.ForeColor = Color.Red
            Else
                connected.ForeColor = Color.Blue
            End If
            Panel1.BackColor = Color.Red
            SI_Close(gHandle)
        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        ' Only one exact text reveals TabControl1, and another exact text hides both this box and
        ' the tab control; either resets the click counter sss.
        If TextBox15.Text = "valdania" Then
            TabControl1.Visible = True
            sss = 0
        End If

        If TextBox15.Text = "rcd" Then
            TextBox15.Visible = False
            TabControl1.Visible = False

            sss = 0
        End If

    End Sub

    Private Sub connected_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connected.Click
        ' Uses equality tests, not ranges. The 5th click hides TextBox15 and the 10th shows it;
        ' later clicks change nothing until TextBox15_TextChanged sets sss back to 0.
        sss = sss + 1
        If sss = 10 Then
            TextBox15.Visible = True
        End If
        If sss = 5 Then
            TextBox15.Visible = False
        End If
    End Sub

    Private Sub Panel1_Paint_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Unlike Timer12, every tick first blinks the label, reddens Panel1 and closes gHandle, and
    ''' only then rescans. A match stops Timer13.
    ''' </summary>
    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick
        If connected.ForeColor = Color.Blue Then
            connected.ForeColor = Color.Red
        Else
            connected.ForeColor = Color.Blue
        End If
        Panel1.BackColor = Color.Red
        SI_Close(gHandle)

        SI_GetNumDevices(gNumDevices)
        sbuf(10) = ""
        If gNumDevices > 0 Then
            For a = 0 To (gNumDevices - 1)
                sbuf(10) = ""
                SI_GetProductString(a, buf4(0), 0)
                For i = 0 To 38
                    sbuf(10) = sbuf(10) & Chr(buf4(i))
                    TextBox8.Text = "nhy"
                    If "valdania_bl_servo_interface_model_#_001" = sbuf(10) Then
                        cNumDevices = a

                        TextBox3.Text = "Connected to DPC-11 interface"
                        Panel1.BackColor = Color.Green
                        Timer13.Stop()
                    Else
                        Panel1.BackColor = Color.Red

                    End If
                Next


            Next a
        Else


        End If
    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Clears the EPA step and puts the controls back in their normal enabled state, as the
        ' final step of Button13 does.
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
        ' Restores write(143) from EPAW, the last preset value sent.
        write(143) = EPAW
        ' Setting the value to 2 raises NumericUpDown1_ValueChanged if it was not already 2, which
        ' rewrites write(144) to write(147) and write(160) to write(161).
        NumericUpDown1.Value = 2
        write(132) = 8
        write(133) = 0
        write(129) = 199
        write(137) = 199
        write(201) = 199
        write(202) = 199
        TextBox18.Text = 180
        TextBox19.Text = 180
        TextBox20.Text = 180
        Try
            ' Converts degrees to a slider position. With 180 and a multiplier of 2, 180 / 1.1692
            ' = 153.95, stored as 154. An out-of-range value throws, and the catch clamps to
            ' Maximum or Minimum and writes the clamped figure back to the text box.
            HScrollBar2.Value = CDbl(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))
        Catch ex As Exception
            If ((CDbl(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) > HScrollBar2.Maximum)) Then
                HScrollBar2.Value = HScrollBar2.Maximum
                TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            ElseIf ((CDbl(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) < HScrollBar2.Minimum)) Then
                HScrollBar2.Value = HScrollBar2.Minimum
                TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            End If

        End Try
        ' 154 * 1.1375 = 175.175 for write(129). HScrollBar3 feeds write(137) the same way below.
        pos = HScrollBar2.Value * 1.1375
        write(129) = pos


        Try
            HScrollBar3.Value = CDbl(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))
        Catch ex As Exception
            If ((CDbl(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))) > HScrollBar3.Maximum) Then
                HScrollBar3.Value = HScrollBar3.Maximum
                TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            ElseIf ((CDbl(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))) < HScrollBar3.Minimum) Then
                HScrollBar3.Value = HScrollBar3.Minimum
                TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            End If


        End Try
        neg = HScrollBar3.Value * 1.1375
        write(137) = neg



        Try
            ' This assignment takes the text directly with no scaling; only the catch uses the
            ' scaled comparison.
            HScrollBar4.Value = TextBox20.Text
        Catch ex As Exception
            If ((CDbl(TextBox20.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))) > HScrollBar4.Maximum) Then
                HScrollBar4.Value = HScrollBar4.Maximum
                TextBox20.Text = HScrollBar4.Value
            ElseIf ((CDbl(TextBox20.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))) < HScrollBar4.Minimum) Then
                HScrollBar4.Value = HScrollBar4.Minimum
                TextBox20.Text = HScrollBar4.Value

            End If
        End Try
        ' Centre as a two-byte value around 2048. A value of 180 gives 2048, stored as 8 and 0 to
        ' match the defaults above, and 190 gives CInt(2161.75) = 2162, stored as 8 and 114.
        write(132) = CInt((HScrollBar4.Value - 180) * 11.375 + 2048) \ 256
        write(133) = CInt((HScrollBar4.Value - 180) * 11.375 + 2048) Mod 256


        ' Timer1 was started above and is stopped here before the send.
        Timer1.Stop()
        awrite()
        Button15.Enabled = False
        MessageBox.Show("EPA Reset", "Message")
        ' If Setting2 was checked, its handler runs now, restarts Timer1 and locks the EPA
        ' controls again.
        Setting2.Checked = False
    End Sub


    Private Sub HScrollBar2_Scroll_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Timer1.Stop()
        ' Shows the position in degrees. For example, 100 with a multiplier of 2 is 116.92, shown
        ' as 117.
        TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)

        pos = HScrollBar2.Value * 1.1375
        TextBox16.Text = pos
        write(129) = pos


        ' Direction decides which of write(201) and write(202) mirrors this end. HScrollBar3 uses
        ' the opposite test, so the two ends always fill different slots.
        If Direction.Checked Then
            write(201) = write(129)
        Else
            write(202) = write(129)
        End If

        Timer1.Stop()
        awrite()
    End Sub

    Private Sub HScrollBar3_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar3.Scroll
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        Timer1.Stop()
        TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        ' The same display conversion as HScrollBar2, with the end value going to write(137).
        TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        neg = HScrollBar3.Value * 1.1375
        write(137) = neg

        If Direction.Checked = False Then
            write(201) = write(137)
        Else
            write(202) = write(137)
        End If


        Timer1.Stop()
        awrite()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)


        Timer1.Stop()
        ' Scales both limits by the multiplier. epneg becomes its 16-bit two's complement, so 2
        ' gives 3640 and 65536 - 3640 = 61896.
        eppos = 1820 * Convert.ToDouble(NumericUpDown1.Value)
        epneg = -1820 * Convert.ToDouble(NumericUpDown1.Value)
        epneg = &H10000 + epneg


        TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        ' Label23 and Label25 show the slider's low and high ends in degrees at the current
        ' multiplier.
        Label23.Text = Math.Round(HScrollBar2.Minimum * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        Label25.Text = Math.Round((HScrollBar2.Maximum - 4) * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
        ' Big-endian byte pairs: 3640 becomes 14 and 56, and 61896 becomes 241 and 200.
        write(144) = eppos \ 256
        write(145) = eppos Mod 256


        write(146) = epneg \ 256
        write(147) = epneg Mod 256

        ' Puts the multiplier in bits 11 and up, with 1536 below them. A value of 2 gives 5632,
        ' stored as 22 and 0; values above 31 would not fit in 16 bits.
        write(160) = (1024 + NumericUpDown1.Value * 2048 + 512) \ 256
        write(161) = (1024 + NumericUpDown1.Value * 2048 + 512) Mod 256


    End Sub

    Private Sub RichTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox2.TextChanged

    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Reverses the packing in NumericUpDown1_ValueChanged. 22 * 256 = 5632 is 0x1600, masking
        ' with 0xF800 leaves 0x1000, and shifting right by 11 gives 2, the multiplier.
        mpl = write(160) * 256 + write(161)
        mpl = mpl And &HF800
        mpl = mpl >> 11
        TextBox17.Text = mpl
    End Sub

    Private Sub Setting2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setting2.CheckedChanged
        ' Unchecked restarts Timer1, locks the EPA editing controls and re-enables the main
        ' groups; checked does the reverse. CheckBox3 and CheckBox4 are disabled on check and not
        ' re-enabled by this handler.
        If Setting2.Checked = False Then
            Timer1.Start()
            Button8.Enabled = False

            HScrollBar2.Enabled = False
            HScrollBar3.Enabled = False
            NumericUpDown1.Enabled = False
            HScrollBar4.Enabled = False
            TextBox18.Enabled = False
            TextBox19.Enabled = False
            TextBox20.Enabled = False
            Button15.Enabled = False
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True
        Else
            Timer1.Stop()
            Button8.Enabled = True
            HScrollBar2.Enabled = True
            HScrollBar3.Enabled = True
            NumericUpDown1.Enabled = True
            HScrollBar4.Enabled = True
            TextBox18.Enabled = True
            TextBox19.Enabled = True
            TextBox20.Enabled = True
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
        End If
    End Sub

    Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        ' Also runs on uncheck, so write(159) is set to 128 and sent whenever this button changes
        ' state.
        write(159) = 128
        Timer1.Stop()
        awrite()
    End Sub

End Class
