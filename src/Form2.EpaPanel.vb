' Turns panel inputs into values in the shared write table and sends them with awrite. Scrolling
' HScrollBar4 sends its two bytes at once. Edits to the three text boxes only stage values and
' enable Button15. Its click parses each text into its scroll bar, clamping bad input, then
' recomputes slots 129, 137, 132-133 and 201-202. It finally stops Timer1 and calls awrite.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last HScrollBar2 value scaled by 1.1375, mirrored into write(129); neg does the
    ''' same for HScrollBar3 and write(137).
    ''' </summary>
    Dim pos As Integer
    Dim neg As Integer

    Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        ' Clears slot 159 and sends at once, whether the button became checked or unchecked.
        write(159) = 0
        Timer1.Stop()
        awrite()

    End Sub

    Private Sub HScrollBar4_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar4.Scroll
        TextBox20.Text = HScrollBar4.Value
        ' Offsets the bar by 180, scales by 11.375 around 2048, and splits the rounded result into
        ' high and low bytes: value 200 gives 2275.5, rounded to 2276, so 8 and 228.
        write(132) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) \ 256)
        write(133) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) Mod 256)
        Timer1.Stop()
        awrite()
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Button15.Enabled = True
        ' Reads the scroll bar, not the edited text, so slot 129 keeps the bar's value until
        ' Button15 applies the text; bar value 100 gives 113.75, stored as 114.
        pos = CInt(HScrollBar2.Value * 1.1375)
        write(129) = pos
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Button15.Enabled = True
        neg = CInt(HScrollBar3.Value * 1.1375)
        write(137) = neg
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Button15.Enabled = True
        ' Setting TextBox20 from the scroll handler also lands here, so scrolling enables Button15
        ' as well as sending.
        write(132) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) \ 256)
        write(133) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) Mod 256)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Try
            ' Assigning a value outside Minimum..Maximum, or text that is no number, throws. The
            ' catch then clamps the bar, reading such text as 0, and rewrites the text to the value
            ' actually used.
            HScrollBar2.Value = CDbl(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))
        Catch ex As Exception
            ' Val takes the leading number of the text; with NumericUpDown1 at 1, text 117 divided
            ' by 0.5846... gives about 200.1, which is compared against the bar limits.
            If (Val(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) > HScrollBar2.Maximum) Then
                HScrollBar2.Value = HScrollBar2.Maximum
                ' Writes back the clamped bar value times the same factor, rounded to a whole
                ' number.
                TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            ElseIf (Val(TextBox18.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) < HScrollBar2.Minimum) Then
                HScrollBar2.Value = HScrollBar2.Minimum
                TextBox18.Text = Math.Round(HScrollBar2.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            End If
        End Try
        ' Recomputed after any clamp so slot 129 matches the bar value actually set.
        pos = CInt((HScrollBar2.Value) * 1.1375)
        write(129) = pos
        Try
            HScrollBar3.Value = CDbl(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value))
        Catch ex As Exception
            If (Val(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) > HScrollBar3.Maximum) Then
                HScrollBar3.Value = HScrollBar3.Maximum
                TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            ElseIf (Val(TextBox19.Text) / (0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value)) < HScrollBar3.Minimum) Then
                HScrollBar3.Value = HScrollBar3.Minimum
                TextBox19.Text = Math.Round(HScrollBar3.Value * 0.584615384615385 * Convert.ToDouble(NumericUpDown1.Value), 0)
            End If
        End Try
        neg = CInt((HScrollBar3.Value) * 1.1375)
        write(137) = neg

        Try
            ' TextBox20 holds bar units directly, with no scaling factor.
            HScrollBar4.Value = CInt((TextBox20.Text))
        Catch ex As Exception
            If (Val(TextBox20.Text) > HScrollBar4.Maximum) Then
                HScrollBar4.Value = HScrollBar4.Maximum
                TextBox20.Text = HScrollBar4.Value
            ElseIf (Val(TextBox20.Text) < HScrollBar4.Minimum) Then
                HScrollBar4.Value = HScrollBar4.Minimum
                TextBox20.Text = HScrollBar4.Value
            End If
        End Try
        ' When Direction is checked, the HScrollBar2 value goes to slot 201 and the HScrollBar3
        ' value to 202; when unchecked, they swap.
        If Direction.Checked = True Then
            write(201) = write(129)
            write(202) = write(137)
        Else
            write(202) = write(129)
            write(201) = write(137)
        End If
        write(132) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) \ 256)
        write(133) = CByte(CInt(((HScrollBar4.Value - 180)) * 11.375 + 2048) Mod 256)
        Timer1.Stop()
        awrite()
        ' Stays disabled until one of the three text boxes changes again.
        Button15.Enabled = False
    End Sub

    Private Sub RadioButton23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
        ' These radio buttons only set Direction; its state reaches slots 201 and 202 at the next
        ' Button15 click.
        Direction.Text = "CW"
        Direction.Checked = True
    End Sub

    Private Sub RadioButton24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
        Direction.Text = "CCW"
        Direction.Checked = False
    End Sub

    Private Sub HScrollBar5_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar5.Scroll
        ' Puts a fixed "s" in TextBox21 whatever the bar's value; TextBox21's handler does nothing
        ' with it.
        TextBox21.Text = "s"
    End Sub

    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged

    End Sub
End Class
