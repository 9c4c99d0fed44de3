' Builds 189-byte frames in the shared write array, sends them with SI_Write and
' SI_SetFlowControl, and moves the 58-byte parameter block between that array and binary files.
' Tik and SF both rebuild the fixed header in bytes 0 to 127, sum bytes 128 to 185 into a two-byte
' checksum, add the end byte 88 and send. SF also forces a mode byte, sends four times and starts
' Timer3. Loading a file fills bytes 128 to 185 and then sets radio buttons, checkboxes, scroll
' bars and text from chosen bytes; saving writes the same 58 bytes back. The checkbox handlers
' switch the form between normal editing and adjustment modes by enabling group boxes, stopping or
' starting Timer1, and swapping limit bytes 129 and 137 with copies kept at 201 to 204.
Imports System.IO
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tik and SF pass gNumDevices - 1 to SI_Write, so a count of 0 turns that argument into -1.
    ''' </summary>
    Dim gNumDevices As Integer
    Dim gHandle As Long
    ''' <summary>
    ''' Shared frame and parameter store. Bytes 0 to 127 are a fixed pattern rebuilt before every
    ''' send, 128 to 185 are the 58-byte parameter block that files hold, 186 and 187 the checksum,
    ''' and 188 the end byte 88. Indices 198 to 206 lie past the 189 bytes sent and keep copies of
    ''' the limits and centre, so the array must hold at least 207 bytes.
    ''' </summary>
    Dim write(206) As Byte

    ''' <summary>
    ''' Tik and SF declare a local d for the checksum, so this field is never touched by either sum.
    ''' </summary>
    Dim d As Integer
    ''' <summary>
    ''' Set to 100 only by Tik, on the path where RC is 0 and Timer1 is restarted.
    ''' </summary>
    Dim f As Integer
    ''' <summary>
    ''' Incremented once at the start of every Tik call.
    ''' </summary>
    Dim a4 As Integer
    ''' <summary>
    ''' Set to 1 while the CheckBox3 or CheckBox5 adjustment mode is on and back to 0 when that box
    ''' is cleared.
    ''' </summary>
    Dim a5 As Integer
    ''' <summary>
    ''' Direction of the Timer5 sweep: 0 moves Manual up towards TrackBar2, 1 moves it down towards
    ''' TrackBar1.
    ''' </summary>
    Dim st As Integer
    ''' <summary>
    ''' Set to 1 by Button6 just before awrite.
    ''' </summary>
    Dim SA As Integer
    ''' <summary>
    ''' Starts at 0 and is set to 1 by SF. While it is 1, Tik switches flow control to the (0, 0, 1,
    ''' …) setting and leaves Timer1 stopped, and CheckBox3, 4 and 5 do not restart Timer1 when
    ''' cleared.
    ''' </summary>
    Dim RC As Integer
    ''' <summary>
    ''' Holds byte 143 while CheckBox1 forces that byte to 10. Clearing CheckBox1 writes it back, so
    ''' it must be captured before the overwrite.
    ''' </summary>
    Dim EPAW As Integer
    ''' <summary>
    ''' Set by CheckBox4 from EPA's offset from 2048. CheckBox3 and CheckBox5 then read it to widen
    ''' or shrink their EPA ranges.
    ''' </summary>
    Dim EPAlo As Integer
    Dim EPAC As Integer
    Dim EPAP As Integer
    Dim RCC As Integer

    Dim buf1 As Integer
    Dim buf2 As Integer
    Dim buf3 As Integer
    Dim buf31 As Integer
    Dim buf4(255) As Byte
    Dim buf5() As Byte
    Dim bufRP(57) As Byte
    Dim sbuf(10) As String
    Dim cNumDevices As Integer
    Dim a As Integer
    Dim a2 As Integer
    Dim a3 As Integer
    Dim b As Integer
    Dim c As Integer
    Dim ccc As Integer
    Dim i As Integer
    Dim k As Integer
    Dim sss As Integer
    Dim mpl As Integer
    Dim eppos As Integer
    Dim epneg As Integer
    Dim L6 As Double
    Dim L61 As Integer
    Dim L62 As Double
    Dim sp As String
    Dim wshshell As Object

    ''' <summary>
    ''' Opened in SaveFileDialog1_FileOk and closed there after the 58 bytes are written.
    ''' </summary>
    Dim BW As BinaryWriter
    ''' <summary>
    ''' Opened in OpenFileDialog1_FileOk and closed there once all controls have been updated.
    ''' </summary>
    Dim BR As BinaryReader

    Friend WithEvents Manual As System.Windows.Forms.HScrollBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Step1 As System.Windows.Forms.RadioButton
    Friend WithEvents Sweep As System.Windows.Forms.RadioButton
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents Fail_Safe As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Direction As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Empty handler. Timer5 reads TrackBar2.Value directly on every tick as the upper turning
    ''' point of the sweep.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll



    End Sub

    ''' <summary>
    ''' Empty handler. Timer5 reads TrackBar1.Value directly as the lower turning point of the
    ''' sweep.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll


    End Sub

    ''' <summary>
    ''' Each tick moves Manual one step towards the current end and then calls awrite. Sweep speed
    ''' therefore depends on both the timer interval and HScrollBar1.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If st = 0 Then
            ' The step shrinks as HScrollBar1 rises: (Maximum - Value + 100) \ 50. Example:
            ' Maximum 1000 and Value 900 give 200 \ 50 = 4 per tick. The way up stops at TrackBar2
            ' and the way down at TrackBar1, and each turns there.
            Manual.Value = Math.Min(Manual.Value + (HScrollBar1.Maximum - HScrollBar1.Value + 100) \ 50, TrackBar2.Value)
            ' >= is used because Math.Min clamps Manual to TrackBar2. If TrackBar2 already sits
            ' below Manual, the clamp pulls Manual down to it and st still flips to 1.
            If Manual.Value >= TrackBar2.Value Then
                st = 1
            End If

        Else
            Manual.Value = Math.Max(Manual.Value - (HScrollBar1.Maximum - HScrollBar1.Value + 100) \ 50, TrackBar1.Value)

            ' Equality is enough here, because Math.Max never leaves Manual below TrackBar1; the
            ' way down always ends exactly on it.
            If Manual.Value = TrackBar1.Value Then
                st = 0
            End If
        End If
        ' awrite runs on every tick in both directions, after st has been updated for the next
        ' tick.
        awrite()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Fires once and stops itself. It checks Sweep when Step1 is not checked, and otherwise
    ''' re-checks Step1. Timer7 and Timer8 are one-shots in the same way.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        If Step1.Checked = False Then
            Sweep.Checked = True
        Else
            Step1.Checked = True
        End If
        Timer6.Stop()

    End Sub

    ''' <summary>
    ''' Stops Timer1 on entry and restarts it only when RC is 0 at the end, so after SF has run
    ''' Timer1 stays off after each send.
    ''' </summary>
    Private Sub Tik()
        Timer1.Stop()

        a4 = a4 + 1
        ' Flow control is set with (0, 1, 0, 0, 0, 0) before the frame is built; the call after
        ' SI_Write depends on RC.
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        ' Bytes 0 to 127 are rewritten on every send, so anything stored there between sends is
        ' lost. SF writes the same pattern.
        write(0) = 255
        write(1) = 254
        write(2) = 253
        write(3) = 252
        write(4) = 251
        write(5) = 250
        write(6) = 249
        write(7) = 248
        write(8) = 247
        write(9) = 246
        write(10) = 245
        write(11) = 244
        write(12) = 243
        write(13) = 242
        write(14) = 241
        write(15) = 240
        write(16) = 239
        write(17) = 238
        write(18) = 237
        write(19) = 236
        write(20) = 235
        write(21) = 234
        write(22) = 233
        write(23) = 232
        write(24) = 231
        write(25) = 230
        write(26) = 229
        write(27) = 228
        write(28) = 227
        write(29) = 226
        write(30) = 225
        write(31) = 224
        write(32) = 223
        write(33) = 222
        write(34) = 221
        write(35) = 220
        write(36) = 219
        write(37) = 218
        write(38) = 217
        write(39) = 216
        write(40) = 215
        write(41) = 214
        write(42) = 213
        write(43) = 212
        write(44) = 211
        write(45) = 210
        write(46) = 209
        write(47) = 208
        write(48) = 207
        write(49) = 206
        write(50) = 205
        write(51) = 204
        write(52) = 203
        write(53) = 202
        write(54) = 201
        write(55) = 200
        write(56) = 199
        write(57) = 198
        write(58) = 197
        write(59) = 196
        write(60) = 195
        write(61) = 194
        write(62) = 193
        write(63) = 192
        write(64) = 191
        write(65) = 190
        write(66) = 189
        write(67) = 188
        write(68) = 187
        write(69) = 186
        write(70) = 185
        write(71) = 184
        write(72) = 183
        write(73) = 182
        write(74) = 181
        write(75) = 180
        write(76) = 179
        write(77) = 178
        write(78) = 177
        write(79) = 176
        write(80) = 175
        write(81) = 174
        write(82) = 173
        write(83) = 172
        write(84) = 171
        write(85) = 170
        write(86) = 169
        write(87) = 168
        write(88) = 167
        write(89) = 166
        write(90) = 165
        write(91) = 164
        write(92) = 163
        write(93) = 162
        write(94) = 161
        write(95) = 160
        write(96) = 159
        write(97) = 158
        write(98) = 157
        write(99) = 156
        write(100) = 155
        write(101) = 154
        write(102) = 153
        write(103) = 152
        write(104) = 151
        write(105) = 150
        write(106) = 149
        write(107) = 148
        write(108) = 147
        write(109) = 146
        write(110) = 145
        write(111) = 144
        write(112) = 143
        write(113) = 142
        write(114) = 141
        write(115) = 140
        write(116) = 139
        write(117) = 138
        write(118) = 137
        write(119) = 136
        write(120) = 135
        write(121) = 134
        write(122) = 133
        write(123) = 132
        write(124) = 131
        write(125) = 130
        write(126) = 129
        write(127) = 128

        ' These locals shadow the form fields i and d, so the checksum loop leaves the fields
        ' unchanged.
        Dim i As Integer
        Dim d As Integer

        i = 128
        d = 0
        ' Sum of the 58 parameter bytes. The largest possible sum is 58 × 255 = 14790, which fits
        ' an Integer and gives a high byte of at most 57.
        For i = 128 To 185
            d = d + write(i)
        Next

        ' Checksum is stored high byte first. A sum of 1000 gives 1000 \ 256 = 3 in byte 186 and
        ' 1000 Mod 256 = 232 in byte 187.
        write(186) = d \ 256
        write(187) = d Mod 256

        ' End byte at index 188 makes the frame 189 bytes long, which matches the count passed to
        ' SI_Write.
        write(188) = 88

        ' Passes write(0) with a count of 189, so the frame is bytes 0 to 188; the copies kept at
        ' 198 to 206 lie beyond it.
        SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
        ' RC here is the form field that SF sets to 1; it is not a value produced by this SI_Write
        ' call.
        If RC = 1 Then

            SI_SetFlowControl(gHandle, 0, 0, 1, 0, 0, 0)
        End If

        If RC = 0 Then
            SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
            Timer1.Start()
            f = 100

        End If

    End Sub

    ''' <summary>
    ''' Reads exactly 58 bytes into bytes 128 to 185. A shorter file makes ReadByte throw
    ''' EndOfStreamException before any control is updated.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        BR = New BinaryReader(File.Open(OpenFileDialog1.FileName, FileMode.Open))
        Dim i As Integer

        ' The checksum and end byte are not read from the file; Tik and SF recompute them from
        ' these bytes on every send.
        For i = 0 To 57

            write(128 + i) = BR.ReadByte()

        Next i
        ' Byte 163 selects one of five buttons by range: 0–10, 11–20, 21–50, 51–80 and 81–255.
        ' Button6 writes back 10, 20, 50, 80 or 254, so a loaded 35 selects RadioButton3 and
        ' becomes 50 after Write All.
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


        ' Byte 143 maps to ten buttons by ranges ending at 10, 20, 30, 40, 50, 60, 80, 120, 181
        ' and 255. For example, 100 fails every test up to < 81 and selects RadioButton13.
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


        ' Byte 155 selects a button for 0–1, 2, 3, 4 and 5, but the buttons are not in numeric
        ' order: 3 selects RadioButton20 and 4 selects RadioButton19. A value of 6 or more changes
        ' none of them.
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

        ' write(128) \ 64 keeps the top two bits (0 to 3), and 1 or 3 means bit 6 is set. For
        ' example, 72 \ 64 = 1 checks Fail_Safe.
        If write(128) \ 64 = 1 Or write(128) \ 64 = 3 Then
            Fail_Safe.Checked = True
            write(201) = write(129)
            write(202) = write(137)
        Else
            Fail_Safe.Checked = False
            write(202) = write(129)
            write(201) = write(137)
        End If

        ' A clear bit 0 means Direction is checked. Bytes 201 and 202 hold the two limits in a
        ' direction-independent order: with Direction checked, 129 goes to 201, otherwise to 202.
        ' Direction_CheckedChanged reads them back the same way, so they are set before the box.
        If write(128) Mod 2 = 0 Then
            write(201) = write(129)
            write(202) = write(137)
            Direction.Checked = True
        Else
            write(202) = write(129)
            write(201) = write(137)
            Direction.Checked = False
        End If
        ' Bytes 198 and 199 keep both limits exactly as read from the file, whatever the Direction
        ' setting.
        write(198) = write(129)
        write(199) = write(137)

        ' Label3 ends up as (bytes 150:151 − bytes 132:133) / 18.3222, rounded to one decimal; the
        ' intermediate text is converted back to a number implicitly. For example, 2231 and 2048
        ' give 183 / 18.3222 ≈ 10.0.
        Label3.Text = Math.Round(write(150) * 256 + write(151), 1)

        Label3.Text = Math.Round((Label3.Text - (write(132) * 256 + write(133))) / 18.322222222222223, 1)

        ' Any value outside a scroll bar's or NumericUpDown1's range throws here. The Catch skips
        ' the rest of this block, so later controls keep their old values while the loaded bytes
        ' stay in write.
        Try

            ' For example, byte 129 of 91 gives 91 / 1.1375 = 80, and TextBox18 then shows 80 ×
            ' 0.5846 × NumericUpDown1.
            HScrollBar2.Value = Math.Round(write(129) / 1.1375, 0)

            ' Uses NumericUpDown1 as it stands before bytes 144 and 145 from the file are applied
            ' further down.
            TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * NumericUpDown1.Value, 0)

            HScrollBar3.Value = Math.Round(write(137) / 1.1375, 0)

            TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * NumericUpDown1.Value, 0)

            ' Bytes 132:133 of 2048 map to 180. A value of 2162 gives 114 / 11.375 ≈ 10.02, plus
            ' 180; assigning that to the Integer Value rounds it to 190.
            HScrollBar4.Value = ((write(132) * 256 + write(133)) - 2048) / 11.375 + 180

            TextBox20.Text = HScrollBar4.Value


            ' Bytes 144:145 are divided by 1820; for example, 3640 gives 2.
            NumericUpDown1.Value = (write(144) * 256 + write(145)) / 1820

        Catch ex As Exception

        End Try


        BR.Close()
        MessageBox.Show("File load has completed.", "Message")
        ' Timer1 is started after loading whether or not it was running before.
        Timer1.Start()

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' File.Create truncates any existing file. Only the 58 parameter bytes 128 to 185 are stored,
    ''' so files never contain the checksum or end byte.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        BW = New BinaryWriter(File.Create(SaveFileDialog1.FileName))
        Dim i As Integer

        For i = 0 To 57
            BW.Seek(i, SeekOrigin.Begin)
            BW.Write(write(i + 128))
        Next i
        BW.Close()

        MessageBox.Show("Save file was completed.", "Message")
        ' Timer1 is started after saving, as after loading.
        Timer1.Start()
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Manual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Manual.KeyDown

    End Sub
    Private Sub Manual_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Manual.KeyUp

    End Sub

    ''' <summary>
    ''' Sets RC to 1 before anything else. From then on Tik uses the other flow-control setting and
    ''' leaves Timer1 stopped, and the CheckBox3, 4 and 5 handlers stop restarting it.
    ''' </summary>
    Private Sub SF()
        RC = 1
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)

        write(0) = 255
        write(1) = 254
        write(2) = 253
        write(3) = 252
        write(4) = 251
        write(5) = 250
        write(6) = 249
        write(7) = 248
        write(8) = 247
        write(9) = 246
        write(10) = 245
        write(11) = 244
        write(12) = 243
        write(13) = 242
        write(14) = 241
        write(15) = 240
        write(16) = 239
        write(17) = 238
        write(18) = 237
        write(19) = 236
        write(20) = 235
        write(21) = 234
        write(22) = 233
        write(23) = 232
        write(24) = 231
        write(25) = 230
        write(26) = 229
        write(27) = 228
        write(28) = 227
        write(29) = 226
        write(30) = 225
        write(31) = 224
        write(32) = 223
        write(33) = 222
        write(34) = 221
        write(35) = 220
        write(36) = 219
        write(37) = 218
        write(38) = 217
        write(39) = 216
        write(40) = 215
        write(41) = 214
        write(42) = 213
        write(43) = 212
        write(44) = 211
        write(45) = 210
        write(46) = 209
        write(47) = 208
        write(48) = 207
        write(49) = 206
        write(50) = 205
        write(51) = 204
        write(52) = 203
        write(53) = 202
        write(54) = 201
        write(55) = 200
        write(56) = 199
        write(57) = 198
        write(58) = 197
        write(59) = 196
        write(60) = 195
        write(61) = 194
        write(62) = 193
        write(63) = 192
        write(64) = 191
        write(65) = 190
        write(66) = 189
        write(67) = 188
        write(68) = 187
        write(69) = 186
        write(70) = 185
        write(71) = 184
        write(72) = 183
        write(73) = 182
        write(74) = 181
        write(75) = 180
        write(76) = 179
        write(77) = 178
        write(78) = 177
        write(79) = 176
        write(80) = 175
        write(81) = 174
        write(82) = 173
        write(83) = 172
        write(84) = 171
        write(85) = 170
        write(86) = 169
        write(87) = 168
        write(88) = 167
        write(89) = 166
        write(90) = 165
        write(91) = 164
        write(92) = 163
        write(93) = 162
        write(94) = 161
        write(95) = 160
        write(96) = 159
        write(97) = 158
        write(98) = 157
        write(99) = 156
        write(100) = 155
        write(101) = 154
        write(102) = 153
        write(103) = 152
        write(104) = 151
        write(105) = 150
        write(106) = 149
        write(107) = 148
        write(108) = 147
        write(109) = 146
        write(110) = 145
        write(111) = 144
        write(112) = 143
        write(113) = 142
        write(114) = 141
        write(115) = 140
        write(116) = 139
        write(117) = 138
        write(118) = 137
        write(119) = 136
        write(120) = 135
        write(121) = 134
        write(122) = 133
        write(123) = 132
        write(124) = 131
        write(125) = 130
        write(126) = 129
        write(127) = 128


        ' Byte 128 is forced to 8 before the checksum. That value has bit 0 and bits 6 and 7
        ' clear, which file loading reads as Direction checked and Fail_Safe cleared.
        write(128) = 8
        Dim i As Integer
        Dim d As Integer

        i = 128
        d = 0
        For i = 128 To 185
            d = d + write(i)
        Next

        write(186) = d \ 256
        write(187) = d Mod 256

        write(188) = 88

        ' The same unchanged frame is sent four times in a row.
        For i = 0 To 3
            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        Next

        ' Timer3 is started after the four sends; SF neither stops nor starts Timer1.
        Timer3.Start()


    End Sub

    ''' <summary>
    ''' One-shot: after its interval it restarts Timer1 and stops itself.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        Timer1.Start()
        Timer7.Stop()
    End Sub

    ''' <summary>
    ''' One-shot: copies Manual's value to Label4 once, then stays stopped.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        Label4.Text = Manual.Value
    End Sub

    Private Sub Fail_Safe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fail_Safe.CheckedChanged

        If Fail_Safe.Checked = True Then

        End If

        If Fail_Safe.Checked = False Then

        End If

    End Sub


    Private Sub HScrollBar2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)

    End Sub


    ''' <summary>
    ''' Stops Timer1 before awrite and leaves it stopped.
    ''' </summary>
    Private Sub FS_Start_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS_Start.CheckedChanged
        Timer1.Stop()
        awrite()
    End Sub

    ''' <summary>
    ''' Checking this box copies limits 129 and 137 into 201 and 202 in Direction order and the
    ''' centre 132:133 into 203:204. It then forces both limits to 215 and byte 143 to 10, and
    ''' disables most group boxes. Clearing it restores those bytes in the same order and restarts
    ''' Timer1. Butt2 runs in both cases.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then

            If Direction.Checked = True Then
                Direction.Text = "CW"


                write(201) = write(129)
                write(202) = write(137)
                write(203) = write(132)
                write(204) = write(133)

            Else
                Direction.Text = "CCW"

                write(202) = write(129)
                write(201) = write(137)
                write(203) = write(132)
                write(204) = write(133)

            End If

            ' While this mode is on, both limits hold the same value 215. The copies in 201 to 204
            ' are then the only record of the user's limits until the box is cleared.
            write(129) = 215
            write(137) = 215

            Timer1.Stop()
            ' EPAW is captured before byte 143 is overwritten; the clearing branch writes it back.
            EPAW = write(143)
            write(143) = 10

            GroupBox2.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBox6.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False
        End If
        If CheckBox1.Checked = False Then
            If Direction.Checked = True Then
                Direction.Text = "CW"


                ' Restores in the same order used when saving: with Direction checked, 201 goes
                ' back to 129; otherwise 202 goes to 129, undoing the swap.
                write(129) = write(201)
                write(137) = write(202)
                write(132) = write(203)
                write(133) = write(204)

            Else
                Direction.Text = "CCW"

                write(129) = write(202)
                write(137) = write(201)
                write(132) = write(203)
                write(133) = write(204)

            End If
            Timer1.Start()
            write(143) = EPAW
            GroupBox2.Enabled = True

            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True
            GroupBox6.Enabled = True
        End If
        Butt2()

    End Sub

    ''' <summary>
    ''' Maps the checked button to byte 163 as 10, 20, 50, 80 or 254; if none is checked, byte 163
    ''' keeps its value. SA is set to 1 before awrite, and Timer1 stays stopped afterwards.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Timer1.Stop()

        If RadioButton1.Checked = True Then
            write(163) = 10
        End If

        If RadioButton2.Checked = True Then
            write(163) = 20
        End If

        If RadioButton3.Checked = True Then
            write(163) = 50
        End If

        If RadioButton4.Checked = True Then
            write(163) = 80
        End If

        If RadioButton5.Checked = True Then
            write(163) = 254
        End If
        SA = 1
        awrite()

        MessageBox.Show("Write All completed.", "Message")
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub RadioButton2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SF()
    End Sub


    ''' <summary>
    ''' Rebuilds limits 129 and 137 from 201 and 202 in the chosen order, so 201 and 202 must
    ''' already hold the limits from a file load or CheckBox1. The current centre 132:133 is copied
    ''' into 203:204.
    ''' </summary>
    Private Sub Direction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Direction.CheckedChanged
        If Direction.Checked = True Then
            Direction.Text = "CW"

            write(129) = write(201)
            write(137) = write(202)
            write(203) = write(132)
            write(204) = write(133)

            ' RadioButton23 or RadioButton24 is changed only while ProgressBar1 is below its
            ' Maximum.
            If ProgressBar1.Value <> ProgressBar1.Maximum Then
                RadioButton23.Checked = True
            End If

        Else
            Direction.Text = "CCW"

            write(129) = write(202)
            write(137) = write(201)
            write(203) = write(132)
            write(204) = write(133)
            If ProgressBar1.Value <> ProgressBar1.Maximum Then
                RadioButton24.Checked = True
            End If
        End If

        ' Manual returns to the middle of the range set by CheckBox2: 760 in 460–1060, or 1500 in
        ' 900–2100.
        Manual.Value = If(CheckBox2.Checked, 760, 1500)

        Timer1.Stop()
        awrite()
    End Sub

    ''' <summary>
    ''' Switches between a range of 460–1060 centred on 760 and a range of 900–2100 centred on 1500.
    ''' It relabels the five preset buttons and stores a two-byte pair in 130:131: 142 × 256 + 216 =
    ''' 36568, or 29 × 256 + 76 = 7500.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked Then

            Button2.Text = 760
            Button1.Text = 460
            Button5.Text = 610
            Button4.Text = 910
            Button3.Text = 1060
            CheckBox2.Text = "Gyro"

            write(130) = 142
            write(131) = 216

            Manual.Maximum = 1060
            Manual.Minimum = 460
            Manual.Value = 760


        Else

            Button1.Text = 900
            Button5.Text = 1200
            Button2.Text = 1500
            Button4.Text = 1800
            Button3.Text = 2100
            CheckBox2.Text = "Nomal"

            write(130) = 29
            write(131) = 76

            Manual.Maximum = 2100
            Manual.Minimum = 900
            Manual.Value = 1500
        End If
        Timer1.Stop()
        awrite()
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Makes EPA the only active adjuster, with its range derived from EPAlo. The Maximum is 109 +
    ''' EPAlo unless EPAlo is above 13, where it is fixed at 122. For example, EPAlo −20 gives 89, 5
    ''' gives 114 and 20 gives 122.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        Timer1.Stop()

        If CheckBox3.Checked = True Then
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False

            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False

            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            Manual.Enabled = False
            EPA.Enabled = True

            EPA.Maximum = 109
            EPA.Minimum = 34

            If EPAlo < -10 Then
                EPA.Maximum = 109 + EPAlo
                EPA.Minimum = 34
            ElseIf EPAlo > 13 Then
                EPA.Maximum = 122
            Else
                EPA.Maximum = 109 + EPAlo
            End If
            ' EPA starts at its Maximum, so Label16 (Maximum − Value + 34) starts at 34, the
            ' Minimum.
            EPA.Value = EPA.Maximum

            Label14.Text = EPA.Maximum
            Label15.Text = EPA.Minimum
            Label16.Text = EPA.Maximum - EPA.Value + 34
            EPA.LargeChange = 10
            EPA.SmallChange = 1

            Butt2()
            a5 = 1

        Else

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
            Manual.Value = If(CheckBox2.Checked, 760, 1500)
            ' Timer1 restarts only while RC is 0; once SF has set RC to 1 it stays stopped. Butt2
            ' runs either way here.
            If RC = 0 Then
                Timer1.Start()
            End If
            Butt2()
            a5 = 0
        End If
    End Sub

    ''' <summary>
    ''' EPA covers 948–3156, which is 1108 either side of 2048. Its value is written into bytes
    ''' 132:133, high byte first; for example, 2048 gives 8 and 0.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        Timer1.Stop()

        If CheckBox4.Checked = True Then
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False

            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            CheckBox3.Enabled = False
            GroupBox9.Enabled = False
            GroupBox12.Enabled = False

            CheckBox5.Enabled = False
            Manual.Enabled = False
            EPA.Enabled = True
            EPA.Maximum = 3156
            EPA.Minimum = 948
            EPA.Value = 2048

            Label14.Text = -60
            Label15.Text = 60
            Label16.Text = Math.Round(((EPA.Value - 2048) / 18.322) * 1.66666, 1)
            ' EPA.Value is 2048 at this point, so EPAlo is 0 whenever this box is checked. The top
            ' of the range would give 1108 / 18.322 ≈ 60.5, against the labels −60 and 60.
            EPAlo = (EPA.Value - 2048) / 18.322
            write(132) = EPA.Value \ 256
            write(133) = EPA.Value Mod 256

            Butt2()
        Else
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True

            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True
            Manual.Enabled = True
            EPA.Enabled = False
            Manual.Value = If(CheckBox2.Checked, 760, 1500)
            ' Unlike CheckBox3, Butt2 runs here only when RC is 0, together with Timer1.
            If RC = 0 Then
                Timer1.Start()
                Butt2()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mirror of CheckBox3 with a range of 34–100. The Maximum is 100 − EPAlo unless EPAlo is below
    ''' −13, where it is fixed at 113. For example, EPAlo 20 gives 80 and −20 gives 113. EPA starts
    ''' at its Minimum of 34.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        Timer1.Stop()

        If CheckBox5.Checked = True Then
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
            Manual.Enabled = False
            EPA.Maximum = 100
            EPA.Minimum = 34

            If EPAlo > 10 Then
                EPA.Maximum = 100 - EPAlo
                EPA.Minimum = 34
            ElseIf EPAlo < -13 Then
                EPA.Maximum = 113
            Else
                EPA.Maximum = 100 - EPAlo
            End If
            EPA.Value = EPA.Minimum

            Label14.Text = EPA.Minimum
            Label15.Text = EPA.Maximum
            Label16.Text = EPA.Value
            EPA.LargeChange = 10
            EPA.SmallChange = 1
            Butt2()
            a5 = 1
        Else
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox9.Enabled = True
            GroupBox12.Enabled = True

            Manual.Enabled = True
            EPA.Enabled = False
            Manual.Value = If(CheckBox2.Checked, 760, 1500)

            ' As in CheckBox4, Timer1 and Butt2 are skipped once RC is 1, but a5 is reset either
            ' way.
            If RC = 0 Then
                Timer1.Start()
                Butt2()
            End If
            a5 = 0
        End If
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
