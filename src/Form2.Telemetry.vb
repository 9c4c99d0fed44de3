' Polls a serial interface for servo telemetry, decodes it into form controls, and builds and
' sends command packets back to the servo. Timer1_Tick reads the queued bytes and finds each
' 40-byte frame that ends in 121, 122, then decodes its fields. While a3 is 0 it also collects the
' frames' settings pairs into bufRP; once all 58 bytes are in, it copies them into write(128)
' onward and the first such pass enables the controls. awrite turns the write array into a
' 189-byte packet with a sum and sends it four times. START, the button handlers and Timer4 switch
' between Timer1 polling and the send timers, with a5 set to 1 while sending.
Imports System.IO.Ports
Imports System.Text
Imports System.Object
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick reads what is queued and decodes every complete frame in it. When 50 or fewer
    ''' bytes are waiting and b is 1, it counts a missed reply instead; the second one closes the
    ''' port, locks the controls and searches for the interface device again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim g As Object
        Dim j As Integer

        If Fail_Safe.Checked = True Then
        End If
        If Fail_Safe.Checked = False Then
        End If

        If CheckBox1.Checked = True Then
        End If

        ' c is cleared on each tick; a matched frame sets it to 1 and each accepted settings pair
        ' adds one.
        c = 0

        buf2 = 0
        i = 0
        ' The receive-mode call is made four times before the queue is checked; i is reused below
        ' as the frame scan index.
        For i = 0 To 3
            SI_SetFlowControl(gHandle, 0, 0, 0, 0, 0, 0) 'sets port to RX - also turn of Both Flow cntl if using RTS 
        Next

        ' buf2 is filled with the count that is then used as the read length and as the upper
        ' bound of the frame scan.
        SI_CheckRXQueue(gHandle, buf2, buf3)
        TextBox7.Text = buf2

        ' ReDim without Preserve gives buf5 the indices 0 to buf2 and clears anything left from
        ' the previous tick.
        ReDim buf5(buf2)
        ' With RC at 1 the tick only re-enables receipt and decodes nothing.
        If RC = 1 Then
            SI_SetFlowControl(gHandle, 0, 0, 1, 0, 0, 0) '0 stops new rec-, 1 allows new receipts
        Else

            ' More than 50 bytes must be waiting before any are read; otherwise control goes to
            ' the missed-reply branch below.
            If buf2 > 50 Then

                If f = 100 Then
                    Timer1.Interval = 120

                End If

                ' Reads buf2 bytes into buf5 from element 0, so the frame offsets below index buf5
                ' directly.
                SI_Read(gHandle, buf5(0), buf2, buf31, 0)
                sbuf(0) = buf2
                For i = 40 To buf2

                    If i >= 40 And i <= buf2 Then
                        TextBox3.Text = i

                        ' i sits just past the marker, so the frame runs from buf5(i - 40) to
                        ' buf5(i - 1). i from 40 to buf2 takes every frame that lies wholly inside
                        ' the bytes just read, the first and the last included.
                        If buf5(i - 2) = 121 And buf5(i - 1) = 122 Then  ' this is last 2 of checksum  121 122
                            ' sbuf(1) is emptied further down in this frame, so sbuf(3) keeps the
                            ' value sbuf(1) had before this frame.
                            sbuf(3) = sbuf(1)
                            c = 1
                            ' Field offsets count back from the marker: the input voltage is
                            ' buf5(i - 40) high and buf5(i - 39) low.
                            Inputvolts1.Text = buf5(i - 39 - 1) 'input voltage 7 and 6
                            Inputvolts2.Text = buf5(i - 38 - 1) ''7
                            ' High byte times 256 plus low byte, divided by 500. Example: bytes 1
                            ' and 244 give 500, shown as 1.
                            Label5.Text = Math.Round((buf5(i - 39 - 1) * 256 + buf5(i - 38 - 1)) / 500, 2) 'conversion to 500 - value in debug neutral
                            current1.Text = buf5(i - 37 - 1) 'current 5 and 4
                            current2.Text = buf5(i - 36 - 1) '5
                            ' Values above 32767 are treated as negative 16-bit numbers. Example:
                            ' 255, 236 is 65516, and 65516 - 65536 = -20, so -20 / 20 = -1, then
                            ' -1 * -1 = 1. Bytes 0, 40 give 40 / 20 = 2, so both signs end up
                            ' positive.
                            If buf5(i - 37 - 1) * 256 + buf5(i - 36 - 1) > 32767 Then
                                L6 = Math.Round((buf5(i - 37 - 1) * 256 + buf5(i - 36 - 1) - 65536) / 20, 2) * -1
                            Else
                                L6 = Math.Round((buf5(i - 37 - 1) * 256 + buf5(i - 36 - 1)) / 20, 2)
                            End If
                            ' Averages L6 over ten frames, not ten ticks. L62 sums the readings
                            ' and L61 counts them; on the tenth, Label6 shows the mean and both
                            ' are reset. Example: ten readings of 2 sum to 20 and are shown as 2.
                            If L61 < 10 Then
                                L62 = L62 + L6
                                L61 = L61 + 1
                            End If
                            If L61 = 10 Then
                                L61 = 0
                                Label6.Text = Math.Round((L62 / 10), 2)
                                L62 = 0
                            End If

                            deg_from_neutral1.Text = buf5(i - 35 - 1)  'manual control    '3 and 2
                            deg_from_neutral2.Text = buf5(i - 34 - 1)  '3
                            ' With CheckBox1 checked, the raw position bytes are copied into
                            ' write(150) and write(151), so the next awrite packet sends the
                            ' current position back.
                            If CheckBox1.Checked = True Then
                                write(150) = buf5(i - 35 - 1)
                                write(151) = buf5(i - 34 - 1)
                                TextBox9.Text = write(150)
                                TextBox10.Text = write(151)
                                TextBox11.Text = Manual.Value
                            End If

                            'find the position and round it
                            'above 32767 subtract 65536

                            Label7.Text = Math.Round(buf5(i - 35 - 1) * 256 + buf5(i - 34 - 1), 1)
                            'conversion

                            Label7.Text = Math.Round(buf5(i - 35 - 1) * 256 + buf5(i - 34 - 1), 1)
                            'conversion
                            If Label7.Text > 32767 Then
                                ' Label7 holds the raw 16-bit value as text here; the comparison
                                ' and subtraction work because Visual Basic converts that text
                                ' back to a number. Example: 255, 255 gives 65535, then -1, and -1
                                ' / 11.3777… rounds to -0.1.
                                Label7.Text = Math.Round((Label7.Text - 65536) / 11.377777777777778, 1)
                            Else
                                Label7.Text = Math.Round(Label7.Text / 11.377777777777778, 1)
                            End If
                            ' Label3 follows the live position only while CheckBox1 is checked;
                            ' awrite keeps them equal in that mode too.
                            If CheckBox1.Checked = True Then
                                Label3.Text = Label7.Text
                            End If

                            ' A signed 16-bit value scaled by 0.1. Example: bytes 0, 120 show 12.
                            motorvolts1.Text = buf5(i - 33 - 1)  '1 and 0
                            motorvolts2.Text = buf5(i - 32 - 1)  '1         
                            If buf5(i - 33 - 1) * 256 + buf5(i - 32 - 1) > 32767 Then
                                motorvolts.Text = (buf5(i - 33 - 1) * 256 + buf5(i - 32 - 1) - 65536) * 0.1
                            Else
                                motorvolts.Text = (buf5(i - 33 - 1) * 256 + buf5(i - 32 - 1)) * 0.1
                            End If

                            ' pulse_in gets no sign correction; it is shown as an unsigned value
                            ' from 0 to 65535.
                            pulse_in1.Text = buf5(i - 31 - 1)  '3 and 2
                            pulse_in2.Text = buf5(i - 30 - 1)  '3
                            pulse_in.Text = buf5(i - 31 - 1) * 256 + buf5(i - 30 - 1)

                            ' The torque bytes are shown raw only; no combined value is
                            ' calculated.
                            Rectifie_filtered_torque1.Text = buf5(i - 29 - 1)  '1 and 0
                            Rectifie_filtered_torque2.Text = buf5(i - 28 - 1)  '1

                            deg_from_mech_center1.Text = buf5(i - 27 - 1)  '3 and 2
                            deg_from_mech_center2.Text = buf5(i - 26 - 1)  '3
                            ' A signed 16-bit value minus 2048. Example: bytes 8, 0 give 2048 -
                            ' 2048 = 0.
                            If buf5(i - 27 - 1) * 256 + buf5(i - 26 - 1) > 32767 Then
                                deg_from_mech_center.Text = (buf5(i - 27 - 1) * 256 + buf5(i - 26 - 1) - 65536) - 2048
                            Else
                                deg_from_mech_center.Text = (buf5(i - 27 - 1) * 256 + buf5(i - 26 - 1)) - 2048
                            End If

                            ' The firmware value is unsigned: high byte times 256 plus low byte.
                            Servo_firmware_version1.Text = buf5(i - 25 - 1)  '1 and 0
                            Servo_firmware_version2.Text = buf5(i - 24 - 1)  '1
                            Servo_firmware_version.Text = buf5(i - 25 - 1) * 256 + buf5(i - 24 - 1)

                            ' The encoder uses the same signed 16-bit rule as the voltage and
                            ' position, with no scaling.
                            Encoder1.Text = buf5(i - 23 - 1)     '3 and 2 plus
                            Encoder2.Text = buf5(i - 22 - 1)     ' 3
                            If buf5(i - 23 - 1) * 256 + buf5(i - 22 - 1) > 32767 Then
                                Encoder.Text = buf5(i - 23 - 1) * 256 + buf5(i - 22 - 1) - 65536
                            Else
                                Encoder.Text = buf5(i - 23 - 1) * 256 + buf5(i - 22 - 1)
                            End If

                            ' The four-byte fields (accumulator, travel, hours) are shown as
                            ' separate raw bytes and never combined.
                            Current_accumulator1.Text = buf5(i - 21 - 1)  '3,2 1,0
                            Current_accumulator2.Text = buf5(i - 20 - 1)  '3
                            Current_accumulator3.Text = buf5(i - 19 - 1)  '3
                            Current_accumulator4.Text = buf5(i - 18 - 1)  '3

                            Total_travel1.Text = buf5(i - 17 - 1)        '3,2 1,0
                            Total_travel2.Text = buf5(i - 16 - 1)        '3
                            Total_travel3.Text = buf5(i - 15 - 1)        '3
                            Total_travel4.Text = buf5(i - 14 - 1)        '3

                            Total_hour1.Text = buf5(i - 13 - 1)        '3,2 1,0
                            Total_hour2.Text = buf5(i - 12 - 1)        '3
                            Total_hour3.Text = buf5(i - 11 - 1)        '3
                            Total_hour4.Text = buf5(i - 10 - 1)        '3

                            Peak_torque1.Text = buf5(i - 9 - 1)        '3,2 1,0
                            Peak_torque2.Text = buf5(i - 8 - 1)        '3

                            ' status is the single byte at buf5(i - 8).
                            status.Text = buf5(i - 7 - 1)

                            ' The three settings bytes are an index, then the value for the odd
                            ' slot, then the value for the even slot.
                            settings_from_servo1.Text = buf5(i - 6 - 1) '1
                            settings_from_servo2.Text = buf5(i - 5 - 1) '2
                            settings_from_servo3.Text = buf5(i - 4 - 1) '3
                            TextBox1.Text = "," & settings_from_servo1.Text
                            ' The checksum bytes are buf5(i - 4) and buf5(i - 3); the frame is
                            ' matched only on the two marker bytes after them.
                            checksum1.Text = buf5(i - 3 - 1)     '3,2 1,0
                            checksum2.Text = buf5(i - 2 - 1)     '
                            sbuf(1) = ""
                            If f = 100 Then
                            End If

                            ' a3 stays 0 until a full settings pass completes below; after that,
                            ' frames are decoded for display only.
                            If a3 = 0 Then

                                ' Pairs are accepted only in order: the index byte must equal a2,
                                ' which starts at 0 and steps by 2. Example: with a2 at 6, a frame
                                ' with index 6 stores its third byte in bufRP(6) and its second in
                                ' bufRP(7), and a2 becomes 8. Any other index resets a2 to 0.
                                If settings_from_servo1.Text = CStr(a2) Then
                                    bufRP(settings_from_servo1.Text) = settings_from_servo3.Text
                                    ' Text plus an Integer is added as numbers in Visual Basic, so
                                    ' an index of "6" gives slot 7.
                                    bufRP(settings_from_servo1.Text + 1) = settings_from_servo2.Text
                                    a2 = a2 + 2
                                    c = c + 1
                                    ' a2 reaches 58 after 29 pairs, so bufRP(0) to bufRP(57) are
                                    ' all filled.
                                    If a2 = 58 Then
                                        g = 0
                                        RichTextBox1.Text = ""
                                        ' Copies bufRP(0..57) into write(128..185), the same range
                                        ' that awrite sums and sends. RichTextBox1 is cleared
                                        ' first, but TextBox2 is appended to.
                                        For g = 0 To 57
                                            TextBox2.Text = TextBox2.Text & bufRP(g) & ","
                                            RichTextBox1.Text = RichTextBox1.Text & bufRP(g) & vbCr
                                            'this is where it goes to the servo
                                            write(128 + g) = bufRP(g)
                                            If write(128) = 5 Then
                                                write(128) = 5
                                            End If
                                        Next
                                        ' b is 0 only before the first completed pass after a
                                        ' connect or a reset, so this block runs once per
                                        ' connection. It stops Timer2 and enables the controls.
                                        If b = 0 Then
                                            Timer2.Stop()
                                            b = 1
                                            RCC = 0
                                            ProgressBar1.Value = 100
                                            connected.ForeColor = Color.Red
                                            connected.Text = "Servo Connection is Complete."
                                            Connect.Enabled = False
                                            Button6.Enabled = True
                                            Button11.Enabled = True
                                            SAVE.Enabled = True
                                            OPEN.Enabled = True
                                            GroupBox1.Enabled = True
                                            GroupBox2.Enabled = True
                                            GroupBox3.Enabled = True
                                            GroupBox4.Enabled = True
                                            GroupBox5.Enabled = True
                                            GroupBox6.Enabled = True
                                            GroupBox7.Enabled = True
                                            GroupBox8.Enabled = True
                                            GroupBox9.Enabled = True
                                            GroupBox12.Enabled = True

                                            ' The lowest bit of write(128) matches the +1 that
                                            ' awrite adds for CCW, because its base values and
                                            ' other flags are even. Even stores write(129) in 201
                                            ' and write(137) in 202; odd swaps them.
                                            If write(128) Mod 2 = 0 Then
                                                write(201) = write(129)
                                                write(202) = write(137)
                                                RadioButton23.Checked = True

                                            Else
                                                write(202) = write(129)
                                                write(201) = write(137)
                                                RadioButton24.Checked = True


                                            End If

                                            ' write(163) sets one of five bands. Example: 30 is
                                            ' not below 21 but is below 51, so RadioButton3 is
                                            ' checked. 256 or more checks none.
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
                                            ' write(143) is banded the same way. Example: 100 is
                                            ' below 121, so RadioButton13 is checked. The 10 that
                                            ' awrite often writes here selects RadioButton6.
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

                                            ' This reverses the mapping in awrite: 1, 2, 3, 4 and
                                            ' 5 check RadioButton16, 18, 20, 19 and 17. A value of
                                            ' 0 also checks RadioButton16, and 6 or more checks
                                            ' none.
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


                                            ' Label3 uses the same signed conversion as Label7,
                                            ' applied to the stored position bytes write(150) and
                                            ' write(151).
                                            Label3.Text = Math.Round(write(150) * 256 + write(151), 1)
                                            'conversion
                                            If Label3.Text > 32767 Then
                                                Label3.Text = Math.Round((Label3.Text - 65536) / 11.377777777777778, 1)
                                            Else
                                                Label3.Text = Math.Round(Label3.Text / 11.377777777777778, 1)

                                            End If

                                        End If
                                        ' Keeps bits 15 to 11 of write(160)*256 + write(161).
                                        ' Example: bytes 40, 0 give 10240, and 10240 And 63488 =
                                        ' 10240, shifted right 11 = 5. This runs after every
                                        ' completed pass, not only the first.
                                        mpl = write(160) * 256 + write(161)
                                        mpl = mpl And 63488
                                        mpl = mpl >> 11
                                        ' A scroll bar or NumericUpDown Value outside its range
                                        ' throws an exception. The empty Catch then skips the rest
                                        ' of this block and shows nothing.
                                        Try
                                            ' Example: write(129) = 91 gives 91 / 1.1375 = 80.
                                            ' TextBox18 and TextBox19 use NumericUpDown1 as it
                                            ' stood before it is reassigned at the end of this
                                            ' block.
                                            HScrollBar2.Value = Math.Round(write(129) / 1.1375, 0)
                                            TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
                                            HScrollBar3.Value = Math.Round(write(137) / 1.1375, 0)
                                            TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
                                            ' Example: write(132) = 8 and write(133) = 0 give 2048
                                            ' - 2048 = 0, then 0 / 11.375 + 180 = 180.
                                            HScrollBar4.Value = ((write(132) * 256 + write(133) - 2048) / 11.375) + 180
                                            TextBox20.Text = HScrollBar4.Value
                                            ' Example: bytes 7 and 28 give 1820, and 1820 / 1820 =
                                            ' 1.
                                            NumericUpDown1.Value = (write(144) * 256 + write(145)) / 1820
                                        Catch ex As Exception
                                        End Try
                                        ' The high bit of write(159) chooses between RadioButton21
                                        ' (set) and RadioButton22 (clear).
                                        If write(159) < 128 Then
                                            RadioButton22.Checked = True
                                        ElseIf write(159) >= 128 Then
                                            RadioButton21.Checked = True
                                        End If

                                        ' The pass is finished: a3 = 1 stops further collection
                                        ' and a2 is reset for the next one. With RC at 0, control
                                        ' then passes to Tik.
                                        Timer1.Interval = 80
                                        Timer1.Stop()
                                        a3 = 1
                                        a2 = 0
                                        If RC = 0 Then
                                            Tik()

                                        End If
                                    End If

                                Else
                                    ' An out-of-order index slows polling to 3000 ms and restarts
                                    ' collection from index 0.
                                    Timer1.Interval = 3000
                                    a2 = 0
                                End If
                            End If
                        End If
                    End If
                Next i
            Else
                ' Both branches set 500 ms, so RCC makes no difference to the interval here.
                If RCC = 1 Then
                    Timer1.Interval = 500
                Else
                    Timer1.Interval = 500
                End If

                ' ccc counts only while b is 1, and the second missed reply triggers the reset.
                ' Nothing in this handler clears ccc after a good reply.
                If b = 1 Then
                    ccc = ccc + 1
                    If ccc = 2 Then
                        Timer1.Stop()
                        connected.Text = "Please check your servo connection."
                        Timer13.Start()
                        ' After the port is closed, b = 0 makes the next completed settings pass
                        ' run the enable block again.
                        SI_Close(gHandle)
                        b = 0
                        ccc = 0
                        ProgressBar1.Value = 0
                        Connect.Enabled = True
                        ' Connect was enabled just above, so Transparent is the branch taken.
                        If Connect.Enabled = False Then
                            Connect.BackColor = Color.Goldenrod
                        Else
                            Connect.BackColor = Color.Transparent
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
                        sbuf(10) = ""
                        SI_GetNumDevices(gNumDevices)
                        If gNumDevices > 0 Then
                            For a = 0 To gNumDevices - 1
                                sbuf(10) = ""
                                SI_GetProductString(a, buf4(0), 0)
                                ' The name is built from the first 39 bytes, one character at a
                                ' time, and compared after each step. Any step whose text does not
                                ' match turns Panel1 red and starts Timer12, even if a later step
                                ' matches and sets cNumDevices.
                                For j = 0 To 38
                                    sbuf(10) = sbuf(10) & Chr(buf4(j))
                                    TextBox8.Text = "zz"
                                    If "valdania_bl_servo_interface_model_#_001" = sbuf(10) Then
                                        cNumDevices = a

                                        TextBox3.Text = "Connected to DPC-11 interface"
                                        Panel1.BackColor = Color.Green
                                    Else
                                        Panel1.BackColor = Color.Red

                                        Timer12.Start()

                                    End If
                                Next
                            Next

                        Else
                            ' With no devices found, the indicator turns red and Timer12 starts.
                            Panel1.BackColor = Color.Red
                            Timer12.Start()
                        End If
                    End If
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Stops Timer1 so no frames are decoded while the dialog is open. The dialog's result is not
    ''' read in this handler.
    ''' </summary>
    Private Sub OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPEN.Click
        'to open a .hbp file

        Timer1.Stop()
        With OpenFileDialog1
            .InitialDirectory = sp & "\DPC-11\BLDC"
            .Filter = "Text FIle|*.HBP" 'set the type of file to be opend
            .FilterIndex = 1
            .Title = "Open an Text File"
            .RestoreDirectory = True
        End With
        OpenFileDialog1.ShowDialog()


    End Sub

    ''' <summary>
    ''' Builds the outgoing packet in write(128) to write(188) from the checkboxes, radio buttons
    ''' and EPAC state, then sends write(0) to write(188) four times. Afterwards it chooses whether
    ''' Timer1 stops or Timer7 starts.
    ''' </summary>
    Private Sub awrite()

        Label4.Text = Manual.Value
        Dim k As Integer = 0
        a4 = a4 + 1
        RichTextBox2.Text = ""
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        Dim g, h, j As Integer
        ' The mode byte starts at 4 normally, 6 once after SA = 1 (SA is then cleared), and 8
        ' whenever RC = 1, which wins over both. Flags are added after: +1 for CCW, +64 for
        ' Fail_Safe, +32 for FS_Start. Example: 4 + 1 + 64 = 69.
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
        ' With Setting checked, no direction bit is added and Direction.Text is left unchanged.
        If Setting.Checked = True Then
            'to set the parameters only - set sa  = 1 when setting set
            ' manual control over position - this is the sweep method  this sets pwm and direction
        Else
            If Direction.Checked = True Then
                write(128) = write(128) + 0
                Direction.Text = "CW"
            Else
                write(128) = write(128) + 1
                Direction.Text = "CCW"
            End If
        End If
        If Fail_Safe.Checked = True Then
            write(128) = write(128) + 64
        End If
        If FS_Start.Checked = True Then
            write(128) = write(128) + 32
        End If

        ' Manual speed goes into write(148) and write(149) as 5 × Manual, split into bytes.
        ' Example: Manual = 100 gives 500, so write(148) = 1 and write(149) = 244.
        If CheckBox1.Checked = True Then
            write(143) = 10
            write(132) = 8 'delay
            write(133) = 0 'delay
            Label3.Text = Label7.Text
            write(148) = 5 * Manual.Value \ 256
            write(149) = 5 * Manual.Value Mod 256
        Else
            ' EPAC chooses how the packet is shaped. 0 keeps the manual speed and uses EPAW if it
            ' is positive. 1, 2 and 3 load EPA-based values with fixed speed bytes. 4 reapplies
            ' the manual speed and is cleared after sending.
            If EPAC = 0 Then
                If EPAW > 0 Then
                    write(143) = EPAW

                End If
                write(148) = 5 * Manual.Value \ 256
                write(149) = 5 * Manual.Value Mod 256
            Else
                write(143) = 10
            End If
            If EPAC = 4 Then
                write(143) = 10
                write(148) = 5 * Manual.Value \ 256
                write(149) = 5 * Manual.Value Mod 256
                If EPAP = 4 Then

                    write(129) = write(201)
                End If
            End If
            If EPAC = 1 Then
                ' EPA.Value split into high and low bytes. Example: 2048 gives 8 and 0, the same
                ' bytes the CheckBox1 branch uses.
                write(132) = EPA.Value \ 256
                write(133) = EPA.Value Mod 256
                write(148) = 29
                write(149) = 76
            End If

            If EPAC = 2 Then
                ' Example: EPA.Maximum = 1000 and Value = 500 give 100 - 9 - 50 + 34 = 75, then 75
                ' / 1.2 × 3.7524 - 100 ≈ 134.5. Label16 shows 75.
                write(199) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100 'left 2
                write(137) = (EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34) / 1.2 * 3.7524 - 100   'right 1
                write(148) = 17
                write(149) = 0
                If EPAP = 2 Then
                    write(132) = write(203)
                    write(133) = write(204)
                End If
                Label16.Text = EPA.Maximum / 10 - 9 - EPA.Value / 10 + 34
            End If

            If EPAC = 3 Then
                ' Example: EPA.Value = 500 gives 50 / 1.2 × 3.7524 - 100 ≈ 56.4, and Label16 shows
                ' 50.
                write(198) = (EPA.Value / 10) / 1.2 * 3.7524 - 100 'right 1
                write(129) = (EPA.Value / 10) / 1.2 * 3.7524 - 100   'left 2
                write(148) = 41
                write(149) = 0
                Label16.Text = EPA.Value / 10

                If EPAP = 3 Then
                    write(137) = write(202)
                End If
            End If

        End If
        ' positive keep current
        ' negative not keep current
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

        'this calculates the sum - WS- must be added after
        j = 128
        ' h is the plain sum of the 58 bytes write(128) to write(185). It is stored high byte in
        ' 186 and low byte in 187. Example: a sum of 1000 gives 3 and 232. Then 88 is placed in
        ' 188.
        h = 0
        g = 0
        For j = 128 To 185
            h = h + write(j)
        Next


        write(186) = h \ 256
        write(187) = h Mod 256
        write(188) = 88
        For k = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text & Str(write(k))
            RichTextBox2.Text = RichTextBox2.Text & Chr(13)
        Next

        TextBox2.Text = write(143)
        For j = 0 To 3

            ' Sends 189 elements starting at write(0), so the packet built from 128 is sent at
            ' that offset along with elements 0 to 127.
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
            g = g + 1

            ' An EPAC of 4 is cleared after the first send, so the check below sees EPAC as 0.
            If EPAC = 4 Then
                EPAP = 0
                EPAC = 0
            End If

        Next


        ' After the loop g is always 4, so the result depends on RC, a5 and EPAC. With RC at 0 and
        ' no START run, Setting2 stops Timer1; otherwise Timer7 starts.
        If RC = 1 Then
            Timer1.Stop()
            Timer7.Stop()
            g = 0

        ElseIf g = 4 And a5 = 0 And RC = 0 And EPAC = 0 Then
            If RC = 0 Then
                If Setting2.Checked = True Then
                    Timer1.Stop()
                Else
                    Timer7.Start()
                End If

            End If

            g = 0


        End If
        Label4.Text = Manual.Value
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Checking START stops Timer1 polling, switches to transmit mode and starts Timer4 (alternate)
    ''' or Timer5 (Step1), but only when RC is 0. Unchecking stops both timers and resumes Timer1.
    ''' </summary>
    Private Sub START_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles START.CheckedChanged

        If START.Checked = True Then
            Step1.Enabled = False
            Sweep.Enabled = False
            Timer1.Stop()

            SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0) 'set to tx     'use iflip to change buf

            If Step1.Checked = False Then
                If RC = 0 Then
                    Timer4.Start()
                End If


                'Manual control over the Pwm and Direction

            Else
                If RC = 0 Then

                    Timer5.Start()
                End If
                ' Step mode starts from TrackBar1, with st cleared.
                st = 0
                Manual.Value = TrackBar1.Value
            End If
            ' a5 = 1 keeps awrite from starting Timer7 while this run is active.
            a5 = 1
            START.Text = "STOP"
        Else
            Step1.Enabled = True
            Sweep.Enabled = True
            Timer4.Stop()
            Timer5.Stop()
            Timer1.Start()
            a5 = 0
            START.Text = "START"

        End If
    End Sub

    ''' <summary>
    ''' Starts sending the same way as the checked START branch, without changing START or the Step1
    ''' and Sweep controls.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Stop()
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0) 'set to tx     'use iflip to change buf
        If Step1.Checked = False Then
            If RC = 0 Then
                Timer4.Start()
            End If

        Else
            If RC = 0 Then

                'Run the servo with setting for maunual control and sweep if checked
                Timer5.Start()
            End If
            st = 0

            Manual.Value = TrackBar1.Value


        End If
        a5 = 1
    End Sub

    ''' <summary>
    ''' Undoes Button8: stops both send timers, resumes Timer1 polling and clears a5.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer4.Stop()


        Timer5.Stop()

        Timer1.Start()
        a5 = 0

    End Sub

    ''' <summary>
    ''' Each tick toggles Manual between TrackBar1 and TrackBar2 and sends a packet. Example: with
    ''' values 20 and 80, starting at 20, the ticks send 80, 20, 80. HScrollBar1 sets the interval
    ''' of the next tick.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Timer4.Interval = HScrollBar1.Value
        If Manual.Value = TrackBar1.Value Then
            Manual.Value = TrackBar2.Value
        Else
            Manual.Value = TrackBar1.Value
        End If
        awrite()


    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll

    End Sub
End Class
