' Drives a serial link to a servo interface from this form: formLD finds the device whose product
' string matches a fixed name, opens it at 9600 baud and stops the form's timers, and
' Connect_Click then builds and sends a first 189-byte frame. The shared write array holds that
' frame: a fixed 128-byte lead-in, a payload at indices 128 to 185, a two-byte checksum and a
' closing byte. Manual_Scroll and the preset buttons change payload bytes from the form's
' controls. Manual_Scroll recomputes the checksum and sends the frame itself, while the preset
' buttons set Manual.Value and call awrite. Every send uses gHandle, which formLD sets when
' Connect_Click calls it.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents HScrollBar4 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    ''' <summary>
    ''' Shows the connection state: formLD and Form1_Load colour it green when the product string
    ''' matches and red otherwise.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar5 As System.Windows.Forms.HScrollBar
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Prepares the link before Connect_Click sends its first frame. It resets shared counters,
    ''' picks the matching device index into cNumDevices, opens that device into gHandle and stops
    ''' Timer1 to Timer8.
    ''' </summary>
    Public Sub formLD()

        buf1 = 0
        a = 0

        a5 = 0

        ' RC = 0 makes Manual_Scroll use the normal control byte and lets Connect_Click start
        ' Timer1 and Timer2.
        RC = 0
        RCC = 0

        wshshell = CreateObject("wscript.shell")
        ' sp is later used by SAVE_Click as the base of the save dialog's initial folder.
        sp = wshshell.specialfolders(16)

        ' Each device's product string is read in turn and compared with the interface's name.
        SI_GetNumDevices(gNumDevices)
        ' Clearing this first means sbuf(4) gets an empty string when no device is found.
        sbuf(10) = ""

        If gNumDevices > 0 Then

            For a = 0 To gNumDevices - 1
                sbuf(10) = ""
                SI_GetProductString(a, buf4(0), 0)

                ' The string is compared after each appended character, and sbuf(10) is cleared
                ' for each device.
                For i = 0 To 38
                    sbuf(10) = sbuf(10) & Chr(buf4(i))
                    TextBox8.Text = sbuf(10)
                    ' A match can only happen on the 39th character (i = 38), so every shorter
                    ' prefix takes the Else branch, turns the panel red and starts Timer12.
                    If "valdania_bl_servo_interface_model_#_001" = sbuf(10) Then
                        ' If no device matches, cNumDevices keeps whatever value it already had,
                        ' and that index is still opened below.
                        cNumDevices = a
                        TextBox3.Text = "Connected to DPC-11 interface"
                        Panel1.BackColor = Color.Green

                    Else
                        Panel1.BackColor = Color.Red
                        Timer12.Start()
                    End If
                Next i
            Next a



        End If

        ' This takes the string built for the last device scanned, which is not necessarily the
        ' device that matched.
        sbuf(4) = sbuf(10)
        SI_SetTimeouts(10000, 10000)


        ' gHandle receives the handle that every later SI_ call in this form uses.
        SI_Open(cNumDevices, gHandle)


        SI_SetBaudRate(gHandle, 9600)

        ' These timers are stopped so that none of them acts on the link while it is being
        ' reopened; Connect_Click restarts only Timer1 and Timer2.
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()
        Timer4.Stop()
        Timer5.Stop()
        Timer6.Stop()
        Timer7.Stop()
        Timer8.Stop()


    End Sub

    ''' <summary>
    ''' Repeats the device scan done by formLD, but it sets no timeouts, opens no device and sets no
    ''' baud rate.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SI_GetNumDevices(gNumDevices)
        sbuf(10) = ""

        If gNumDevices > 0 Then

            For a = 0 To gNumDevices - 1
                sbuf(10) = ""
                SI_GetProductString(a, buf4(0), 0)

                For i = 0 To 38
                    sbuf(10) = sbuf(10) & Chr(buf4(i))
                    TextBox8.Text = sbuf(10)
                    If "valdania_bl_servo_interface_model_#_001" = sbuf(10) Then
                        cNumDevices = a
                        TextBox3.Text = "Connected to DPC-11 interface"
                        Panel1.BackColor = Color.Green

                    Else
                        Panel1.BackColor = Color.Red
                        Timer12.Start()
                    End If
                Next i
            Next a
        End If

        sbuf(4) = sbuf(10)

    End Sub

    ''' <summary>
    ''' Reconnects, resets the counters and sends one full frame with default payload bytes before
    ''' the periodic timers start.
    ''' </summary>
    Private Sub Connect_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect.Click
        Timer13.Stop()

        ' formLD must run before any write, because it sets gHandle and stops the timers that this
        ' method restarts later.
        formLD()
    
        Connect.Enabled = False
        ProgressBar1.Value = 0
        a3 = 0

        RC = 0

        k = 0
   
        EPAC = 0

        ' Connect was just disabled, so this always picks Goldenrod here.
        If Not Connect.Enabled Then
            Connect.BackColor = System.Drawing.Color.Goldenrod
        Else
            Connect.BackColor = System.Drawing.Color.Transparent
        End If
        ' With CheckBox2 checked the start value is 760, otherwise 1500, which is the same choice
        ' Button2_Click makes.
        If CheckBox2.Checked Then
            Manual.Value = 760
        Else
            Manual.Value = 1500
        End If
        Label4.Text = Manual.Value
        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        ' Indices 0 to 127 hold a fixed lead-in that falls by one per byte from &HFF down to &H80.
        ' No handler in this form changes it.
        write(0) = &HFF

        write(1) = &HFE
        write(2) = &HFD
        write(3) = &HFC
        write(4) = &HFB
        write(5) = &HFA
        write(6) = &HF9
        write(7) = &HF8
        write(8) = &HF7
        write(9) = &HF6
        write(10) = &HF5
        write(11) = &HF4
        write(12) = &HF3
        write(13) = &HF2
        write(14) = &HF1
        write(15) = &HF0
        write(16) = &HEF
        write(17) = &HEE
        write(18) = &HED
        write(19) = &HEC
        write(20) = &HEB
        write(21) = &HEA
        write(22) = &HE9
        write(23) = &HE8
        write(24) = &HE7
        write(25) = &HE6
        write(26) = &HE5
        write(27) = &HE4
        write(28) = &HE3
        write(29) = &HE2
        write(30) = &HE1
        write(31) = &HE0
        write(32) = &HDF
        write(33) = &HDE
        write(34) = &HDD
        write(35) = &HDC
        write(36) = &HDB
        write(37) = &HDA
        write(38) = &HD9
        write(39) = &HD8
        write(40) = &HD7
        write(41) = &HD6
        write(42) = &HD5
        write(43) = &HD4
        write(44) = &HD3
        write(45) = &HD2
        write(46) = &HD1
        write(47) = &HD0
        write(48) = &HCF
        write(49) = &HCE
        write(50) = &HCD
        write(51) = &HCC
        write(52) = &HCB
        write(53) = &HCA
        write(54) = &HC9
        write(55) = &HC8
        write(56) = &HC7
        write(57) = &HC6
        write(58) = &HC5
        write(59) = &HC4
        write(60) = &HC3
        write(61) = &HC2
        write(62) = &HC1
        write(63) = &HC0
        write(64) = &HBF
        write(65) = &HBE
        write(66) = &HBD
        write(67) = &HBC
        write(68) = &HBB
        write(69) = &HBA
        write(70) = &HB9
        write(71) = &HB8

        write(72) = &HB7
        write(73) = &HB6
        write(74) = &HB5
        write(75) = &HB4
        write(76) = &HB3
        write(77) = &HB2
        write(78) = &HB1
        write(79) = &HB0
        write(80) = &HAF
        write(81) = &HAE
        write(82) = &HAD
        write(83) = &HAC
        write(84) = &HAB
        write(85) = &HAA
        write(86) = &HA9
        write(87) = &HA8
        write(88) = &HA7
        write(89) = &HA6
        write(90) = &HA5
        write(91) = &HA4
        write(92) = &HA3
        write(93) = &HA2
        write(94) = &HA1
        write(95) = &HA0
        write(96) = &H9F
        write(97) = &H9E
        write(98) = &H9D
        write(99) = &H9C
        write(100) = &H9B
        write(101) = &H9A
        write(102) = &H99
        write(103) = &H98
        write(104) = &H97
        write(105) = &H96
        write(106) = &H95
        write(107) = &H94
        write(108) = &H93
        write(109) = &H92
        write(110) = &H91
        write(111) = &H90
        write(112) = &H8F
        write(113) = &H8E
        write(114) = &H8D
        write(115) = &H8C
        write(116) = &H8B

        write(117) = &H8A
        write(118) = &H89
        write(119) = &H88
        write(120) = &H87
        write(121) = &H86
        write(122) = &H85
        write(123) = &H84
        write(124) = &H83
        write(125) = &H82
        write(126) = &H81
        write(127) = &H80

        ' Indices 128 to 185 are the payload. Manual_Scroll overwrites several of them later, for
        ' example 128, 143, 148, 149, 155 and 163.
        write(128) = &H8C
        write(129) = &H58
        write(130) = &H1D
        write(131) = &H4C
        write(132) = &H8
        write(133) = &H0
        write(134) = &H41
        write(135) = &H14
        write(136) = &H4A
        write(137) = &H96
        write(138) = &HFA
        write(139) = &HFA
        write(140) = &HE
        write(141) = &H6E
        write(142) = &H6C
        write(143) = &H0
        write(144) = &HF
        write(145) = &H25
        write(146) = &H0
        write(147) = &HE7
        write(148) = &H0
        write(149) = &H0
        write(150) = &H5
        write(151) = &HB9
        write(152) = &HE
        write(153) = &HA
        write(154) = &H3D
        write(155) = &H0
        write(156) = &H0
        write(157) = &HBC
        write(158) = &HC
        write(159) = &H0
        write(160) = &H6
        write(161) = &H71
        write(162) = &H0
        write(163) = &HA
        write(164) = &H1
        write(165) = &HE
        write(166) = &H1
        write(167) = &HF4
        write(168) = &H0
        write(169) = &H0
        write(170) = &H73
        write(171) = &H65
        write(172) = &H72
        write(173) = &H76
        write(174) = &H6F
        write(175) = &H20
        write(176) = &H73
        write(177) = &H74
        write(178) = &H64
        write(179) = &H20
        write(180) = &H56
        write(181) = &H32
        write(182) = &H31
        write(183) = &H36

        write(184) = &H0
        write(185) = &H0

        Dim i As Integer = 128
        Dim checksum As Integer = 0
        ' The checksum is the plain sum of the 58 payload bytes, stored big-endian. For example, a
        ' sum of 3000 gives write(186) = 11 and write(187) = 184, because 11 * 256 + 184 = 3000.
        For i = 128 To 185
            checksum = checksum + write(i)
        Next
        write(186) = checksum \ 256
        write(187) = checksum Mod 256
        ' &H58 closes the frame at index 188, so the whole frame is 189 bytes.
        write(188) = &H58

        ' The length 189 sends indices 0 to 188 only, so array slots above 188 are never part of a
        ' transmitted frame.
        SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)

        f = 100
        ' RC was set to 0 earlier in this method, so Timer1 and Timer2 are always started here.
        If RC = 0 Then
            Timer1.Start()
            Timer2.Start()
        End If

        a2 = 0

    End Sub

    ''' <summary>
    ''' Calls awrite before showing the dialog. Timer1 is stopped and then started again inside the
    ''' With block, so it is running while the dialog is open.
    ''' </summary>
    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click


        awrite()

        Timer1.Stop()

        With SaveFileDialog1
            Timer1.Start()
            .InitialDirectory = sp & "\DPC-11\BLDC"
            .Filter = "Text FIle|*.HBP"
            .FilterIndex = 1
            .Title = "Save an Text File"
            .RestoreDirectory = True
        End With

        SaveFileDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds the payload from the current controls, recomputes the checksum and sends the frame
    ''' four times. Timer1 is stopped first so it does not run during the rebuild.
    ''' </summary>
    Private Sub Manual_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Manual.Scroll

        Dim goinside As Integer
        ' This local a5 hides the form's a5. Me.a5 further down reads the field, and a5 alone
        ' reads this counter.
        Dim a5 As Integer
        Dim checksum As Integer
        Dim i As Integer

        Timer1.Stop()

        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        If CheckBox1.Checked = False Then
            Label4.Text = Manual.Value

        Else
            Label3.Text = Label7.Text
        End If
        goinside = 0
        a4 = a4 + 1
        RichTextBox2.Text = ""

        SI_SetFlowControl(gHandle, 0, 1, 0, 0, 0, 0)
        ' The control byte at write(128) starts from 4, 6 (which also clears SA) or 8 when RC = 1,
        ' and then gets flag bits added. For example, SA = 0, RC = 0, Setting and Direction
        ' unchecked and Fail_Safe checked give 4 + 1 + &H40 = 69.
        If SA = 0 Then
            write(128) = &H4
        End If
        If SA = 1 Then
            write(128) = &H6

            SA = 0

        End If
        If RC = 1 Then
            write(128) = &H8
        End If


        If Setting.Checked = True Then

        Else
            If Direction.Checked = True Then
                write(128) = write(128) + 0
            Else
                write(128) = write(128) + 1
            End If

        End If

        If Fail_Safe.Checked = True Then
            write(128) = write(128) + &H40
        End If


        ' FS_Start replaces the whole byte with &H20, discarding every flag added above.
        If FS_Start.Checked = True Then
            write(128) = &H20
        End If


        If CheckBox1.Checked Then


            write(143) = &HA
            ' Multiplication binds tighter than \ and Mod, so this stores 5 * Manual.Value
            ' big-endian. For example, 1500 gives 7500, which becomes 29 and 76 (&H1D and &H4C),
            ' the same bytes the EPAC = 1 branch writes.
            write(148) = 5 * Manual.Value \ 256
            write(149) = 5 * Manual.Value Mod 256

        Else
            ' With EPAC = 0 the speed bytes follow the scroll bar. With any other EPAC, write(143)
            ' gets EPAW or &HA, and the EPAC-specific blocks below set the remaining bytes.
            If EPAC = 0 Then
                If EPAW > 0 Then
                    write(143) = EPAW
                End If
                write(148) = 5 * Manual.Value \ 256
                write(149) = 5 * Manual.Value Mod 256
            Else


                If EPAW > 0 Then
                    write(143) = EPAW
                Else
                    write(143) = &HA
                End If



            End If
            If EPAC = 1 Then
                write(132) = EPA.Value \ 256
                write(133) = EPA.Value Mod 256
                write(148) = &H1D
                write(149) = &H4C


            End If

            If EPAC = 2 Then

                ' For example, with EPA.Maximum = 109 and EPA.Value = 50, the inner term is 100 -
                ' 50 + 34 = 84, and 84 / 1.2 * 3.7524 - 100 is about 162.67 before it is stored.
                write(199) = ((EPA.Maximum - 9) - EPA.Value + 34) / 1.2 * 3.7524 - 100
                write(137) = ((EPA.Maximum - 9) - EPA.Value + 34) / 1.2 * 3.7524 - 100
                Label16.Text = (EPA.Maximum - 9) - EPA.Value + 34

                If EPAP = 2 Then
                    ' write(203) and write(204) lie above index 188, so they reach the device only
                    ' when copied into the frame like this.
                    write(132) = write(203)
                    write(133) = write(204)
                End If
            End If

            If EPAC = 3 Then
                write(198) = EPA.Value / 1.2 * 3.7524 - 100
                write(129) = EPA.Value / 1.2 * 3.7524 - 100
                write(148) = &H29
                write(149) = &H0
                Label16.Text = EPA.Value

                If EPAP = 3 Then
                    write(137) = write(202)
                End If
            End If

        End If

        ' The speed-step byte write(163) is 10, 20, 50, 80 or 254. If several buttons are checked
        ' the last test wins, and if none is checked the byte keeps its old value.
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
            write(163) = &HFE

        End If
        ' write(155) gets 1 to 5 from these five buttons. It keeps its previous value when none of
        ' them is checked.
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

            write(155) = &H4


        End If

        If RadioButton17.Checked = True Then
            write(155) = &H5

        End If

        i = 128

        ' The checksum has to be recomputed after every payload edit above; otherwise bytes 186
        ' and 187 would not match the bytes being sent.
        checksum = 0
        a5 = 0
        For i = 128 To 185
            checksum = checksum + write(i)
        Next
        write(186) = checksum \ 256
        write(187) = checksum Mod 256
        write(188) = &H58


        ' Lists the payload bytes, one per line, in RichTextBox2, which was cleared at the start
        ' of this method.
        For i = 128 To 185
            RichTextBox2.Text = RichTextBox2.Text & Str(write(i))
            RichTextBox2.Text = RichTextBox2.Text & vbCr
        Next
        Label4.Text = Manual.Value

        i = 0
        ' The loop runs for i = 0 to 3, so the same frame is written exactly four times and the
        ' local a5 always ends at 4.
        Do Until i > 3

            SI_Write(gHandle, write(0), 189, gNumDevices - 1, 0)
            a5 = a5 + 1
            i = i + 1
        Loop

        If RC = 1 Then

            Timer1.Stop()
            Timer7.Stop()
            ' When RC = 1, the periodic timers are stopped and the flow-control call passes RC as
            ' its third argument.
            SI_SetFlowControl(gHandle, 0, 0, RC, 0, 0, 0)

            TextBox1.Text = "dfdfssdfsdfs"
            a5 = 0
        Else

            ' The local a5 is always 4 here, so Timer7 starts whenever the form's a5 field is 0
            ' and RC is 0.
            If a5 = 4 And Me.a5 = 0 And RC = 0 Then
                If RC = 0 Then
                    Timer7.Start()

                End If
                a5 = 0

            End If
        End If
        Label4.Text = Manual.Value
    End Sub

    ''' <summary>
    ''' Calls awrite three times in a row; both branches of the check do the same thing.
    ''' </summary>
    Private Sub Butt2()


        For i = 0 To 2


            If CheckBox2.Checked = True Then

                awrite()
                Timer1.Stop()

            Else
                awrite()
                Timer1.Stop()
            End If

        Next i
    End Sub



    ''' <summary>
    ''' The preset buttons share one pattern: they set write(163) from the step radio buttons, set
    ''' Manual.Value to a preset and call awrite. With CheckBox2 checked the presets are 460, 610,
    ''' 760, 910 and 1060 (Buttons 1, 5, 2, 4 and 3); otherwise they are 900, 1200, 1500, 1800 and
    ''' 2100.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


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


        ' Manual_Scroll's payload rebuild does not run here. Only write(163) and Manual.Value
        ' change before awrite is called.
        If CheckBox2.Checked = True Then
            Manual.Value = 760
            Timer1.Stop()
            awrite()


        Else
            Manual.Value = 1500
            Timer1.Stop()
            awrite()

        End If

    End Sub

    ''' <summary>
    ''' This button gives the lowest preset, 460 or 900 depending on CheckBox2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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

        If CheckBox2.Checked = True Then
            Manual.Value = 460
            Timer1.Stop()
            awrite()
        Else
            Manual.Value = 900
            Timer1.Stop()
            awrite()

        End If

    End Sub

    ''' <summary>
    ''' This button gives the second preset, 610 or 1200.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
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

        If CheckBox2.Checked = True Then
            Manual.Value = 610
            Timer1.Stop()
            awrite()
        Else
            Manual.Value = 1200
            Timer1.Stop()
            awrite()

        End If

    End Sub

    ''' <summary>
    ''' This button gives the fourth preset, 910 or 1800.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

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

        If CheckBox2.Checked = True Then

            Manual.Value = 910
            Timer1.Stop()
            awrite()
        Else
            Manual.Value = 1800
            Timer1.Stop()
            awrite()

        End If

    End Sub

    ''' <summary>
    ''' This button gives the highest preset, 1060 or 2100.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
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
        If CheckBox2.Checked = True Then


            Manual.Value = 1060
            Timer1.Stop()
            awrite()
        Else

            Manual.Value = 2100
            Timer1.Stop()
            awrite()

        End If

    End Sub

    ''' <summary>
    ''' From here to the end of the class every handler has an empty body, so these text, click and
    ''' paint events change no state.
    ''' </summary>
    Private Sub US_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles US.TextChanged

    End Sub
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Inputvolts1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inputvolts1.TextChanged

    End Sub

    Private Sub Inputvolts2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inputvolts2.TextChanged

    End Sub

    Private Sub Total_hour4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Total_hour4.TextChanged

    End Sub

    Private Sub checksum2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checksum2.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub
End Class
