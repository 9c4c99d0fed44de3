Imports System.Reflection
Imports System.Threading
Imports MelreZo

''' <summary>
''' Drives Form2 as its user does: pumps the window's messages until it shows a result, answers
''' its message boxes and reads back what the servo streams, through a handle of its own.
''' </summary>
Friend Module Harness
    Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The texts of the message boxes the window has shown since Open.</summary>
    Public Messages As New List(Of String)

    Function Pump(ByVal until As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If until() Then Return True
            Thread.Sleep(5)
        Loop While clock.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    Sub Wait(ByVal seconds As Double)
        Pump(Function() False, seconds)
    End Sub

    ''' <summary>The block a servo holds when new (its mode byte 4, CW).</summary>
    Function Factory() As Byte()
        Dim block(57) As Byte
        Dim given As Byte() = {4, 199, 29, 76, 8, 0, 0, 0, 0, 199, 0, 0, 0, 0, 0, 20, 14, 56, 241, 200,
                               29, 76, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 22, 0, 0, 10}
        given.CopyTo(block, 0)
        Return block
    End Function

    ''' <summary>Puts a settings block into the servo, as a packet from another programmer would.</summary>
    Sub Program(ByVal block As Byte())
        Dim packet(188) As Byte, sum As Integer, handle As Long
        For i = 0 To 127
            packet(i) = 255 - i
        Next
        For i = 0 To 57
            packet(128 + i) = block(i)
            sum += block(i)
        Next
        packet(186) = sum \ 256
        packet(187) = sum Mod 256
        packet(188) = 88
        SI_Open(0, handle)
        SI_Write(handle, packet(0), 189, 0, 0)
        SI_Close(handle)
    End Sub

    ''' <summary>Starts the window as the program does, with the servo holding block.</summary>
    Function Open(Optional ByVal block As Byte() = Nothing) As Form2
        Program(If(block, Factory()))
        Messages.Clear()
        Dim f As New Form2
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, AddressOf AnswerMessageBoxes
        answer.Start()
        AddHandler f.Disposed, Sub()
                                   answer.Dispose()
                                   SI_Close(CLng(GetType(Form2).GetField("gHandle", Hidden).GetValue(f)))
                               End Sub
        f.Show()
        Return f
    End Function

    Function Connected(Optional ByVal block As Byte() = Nothing) As Form2
        Dim f = Open(block)
        f.Connect.PerformClick()
        Assert.True(Pump(Function() f.connected.Text = "Servo Connection is Complete."), f.connected.Text)
        Return f
    End Function

    ''' <summary>Ten clicks on the status label and the code open the engineering tabs.</summary>
    Sub Engineering(ByVal f As Form2)
        For n = 1 To 10
            Click(f.connected)
        Next
        f.TextBox15.Text = "valdania"
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                box.Close()
            End If
        Next
    End Sub

    ''' <summary>A click on a control that has no PerformClick.</summary>
    Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Drags a scroll bar to value, raising its Scroll event.</summary>
    Sub Drag(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
        GetType(ScrollBar).GetMethod("OnScroll", Hidden).Invoke(bar, {New ScrollEventArgs(ScrollEventType.EndScroll, value)})
    End Sub

    ''' <summary>Accepts a file dialog with name, leaving out its modal ShowDialog.</summary>
    Sub Accept(ByVal dialog As FileDialog, ByVal name As String)
        dialog.FileName = name
        GetType(FileDialog).GetMethod("OnFileOk", Hidden).Invoke(dialog, {New ComponentModel.CancelEventArgs()})
    End Sub

    ''' <summary>The telemetry frames the servo streams from now on, count of them at least.</summary>
    Function Frames(Optional ByVal count As Integer = 30) As List(Of Byte())
        Dim handle As Long, waiting As Integer, status As Integer
        Dim stream As New List(Of Byte)
        SI_Open(0, handle)
        Pump(Function()
                 SI_CheckRXQueue(handle, waiting, status)
                 If waiting > 0 Then
                     Dim buffer(waiting - 1) As Byte, got As Integer
                     SI_Read(handle, buffer(0), waiting, got, 0)
                     stream.AddRange(buffer.Take(got))
                 End If
                 Return stream.Count >= 40 * count
             End Function, 5)
        SI_Close(handle)
        Dim found As New List(Of Byte())
        For i = 39 To stream.Count - 1 Step 40
            If stream(i - 1) = 121 AndAlso stream(i) = 122 Then found.Add(stream.GetRange(i - 39, 40).ToArray())
        Next
        Return found
    End Function

    ''' <summary>The settings block the servo reports, page by page.</summary>
    Function ServoBlock() As Byte()
        Dim block(57) As Byte
        For Each frame In Frames()
            block(frame(33)) = frame(35)
            block(frame(33) + 1) = frame(34)
        Next
        Return block
    End Function

    ''' <summary>The bytes at these indices of a block, as numbers.</summary>
    Function At(ByVal block As Byte(), ByVal ParamArray index As Integer()) As Integer()
        Return index.Select(Function(i) CInt(block(i))).ToArray()
    End Function

    ''' <summary>The pulse the servo is commanded to, in microseconds.</summary>
    Function ServoPulse() As Integer
        Dim frame = Frames(1).Last()
        Return frame(8) * 256 + frame(9)
    End Function

    ''' <summary>
    ''' Stops the window's polling, reads its queue up to the end of a frame, waits for one whole
    ''' frame and part of the next, then takes the servo off the bus so that nothing more comes.
    ''' </summary>
    Sub LeaveOneFrame(ByVal f As Form2)
        f.Timer1.Stop()
        Dim handle = CLng(GetType(Form2).GetField("gHandle", Hidden).GetValue(f))
        Dim previous, current As Byte, got, waiting, status As Integer
        Do
            previous = current
            Do
                SI_Read(handle, current, 1, got, 0)
            Loop Until got = 1
        Loop Until previous = 121 AndAlso current = 122
        Do
            Thread.Sleep(1)
            SI_CheckRXQueue(handle, waiting, status)
        Loop Until waiting > 50
        SetServo(False)
    End Sub

    Sub SetServo(ByVal present As Boolean)
        Environment.SetEnvironmentVariable("SIUSBXP_SERVO", If(present, Nothing, "0"))
    End Sub
End Module
