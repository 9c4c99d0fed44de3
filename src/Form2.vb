' Declares the controls and timers of a Windows Forms window as Friend fields, so code in the same
' assembly can reach them and handlers can bind to their events with Handles clauses. Because each
' field is WithEvents, assigning a new control to a field moves those handlers from the old
' instance to the new one.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.IO.Ports

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' EPA is a horizontal scroll bar: when the user moves it, its Value stays between Minimum and
    ''' Maximum minus LargeChange plus one, so with Minimum 0, Maximum 100 and LargeChange 10 it
    ''' reaches at most 91.
    ''' </summary>
    Friend WithEvents EPA As HScrollBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Setting As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Timer2, like Timer12, is a Windows Forms timer, so its Tick events run on the form's UI
    ''' thread and can update these controls directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TextBox15 As TextBox
    ''' <summary>
    ''' Button10 is typed as a CheckBox, not a Button, so it keeps a checked state and raises
    ''' CheckedChanged as well as Click; START is likewise a CheckBox.
    ''' </summary>
    Friend WithEvents Button10 As CheckBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents OPEN As Button
    Friend WithEvents Connect As Button
    Friend WithEvents SAVE As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents connected As Label
    ''' <summary>
    ''' Among the imported namespaces only System.Windows.Forms defines Timer, so Timer13 is also a
    ''' Windows Forms timer.
    ''' </summary>
    Friend WithEvents Timer13 As Timer
    Friend WithEvents RichTextBox3 As RichTextBox
    Friend WithEvents START As CheckBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Button8 As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents HScrollBar2 As HScrollBar
    Friend WithEvents HScrollBar3 As HScrollBar
    Friend WithEvents Label18 As Label
    Friend WithEvents Label22 As Label
    ''' <summary>
    ''' NumericUpDown1.Value is a Decimal, so storing it in an Integer needs a conversion.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Setting2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As GroupBox
End Class
