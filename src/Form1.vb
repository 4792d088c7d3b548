' Drives a stepper motor by writing 4-bit coil patterns to the port that Val("&H" & 378) gives,
' 888, and mirrors each pattern on four buttons and the status bar. TimerSequence picks a pattern
' routine from the stepping and direction combo values. Each routine advances the shared counter
' tic and passes the next value to SwitchPINS, which calls Out, splits the value into bits and
' redraws the buttons. A separate one-second timer counts up to 60, then shows a purchase dialog
' and ends the program.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Position within the current pattern, shared by all six routines; 0 means the next tick plays
    ''' step 1, and the last step wraps it back to 0.
    ''' </summary>
    Dim tic As Integer
    ''' <summary>
    ''' Bit values from C_Dec_2_Binary_Array: index 2 holds bit 0 (value 1) up to index 9 holding
    ''' bit 7 (value 128); indices 0 and 1 are never set.
    ''' </summary>
    Dim switch(9) As Integer
    ''' <summary>
    ''' Starts the countdown and writes 0 to the port so every output starts off.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        start_evaluation()
        Out(Val("&H" & 378), 0)
        status_bar.Text = "  Port Address: &H378 (888)   /   Data: 0"
    End Sub

    Public Function start_evaluation()
        TimerEvaluation.Interval = 1000
        TimerEvaluation.Start()
    End Function
    Dim time_used As Integer
    ''' <summary>
    ''' Fires once a second because start_evaluation sets Interval to 1000, so time_used counts
    ''' seconds; at 60 the dialog is modal and End runs only after it closes.
    ''' </summary>
    Private Sub TimerEvaluation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEvaluation.Tick
        time_used = time_used + 1
        lbltime.Text = time_used
        If time_used = 60 Then
            Dim frm_popup_purchase As New PurchaseForm
            frm_popup_purchase.ShowDialog()
            End
        End If
    End Sub

    ''' <summary>
    ''' Energises one coil per step, 1, 2, 4, 8, each a single bit of the low nibble.
    ''' </summary>
    Private Sub normal_stepping_forward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(1)
        ElseIf tic = 2 Then : SwitchPINS(2)
        ElseIf tic = 3 Then : SwitchPINS(4)
        ElseIf tic = 4 Then : SwitchPINS(8) : tic = 0
        End If

    End Sub
    Private Sub normal_stepping_backward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(8)
        ElseIf tic = 2 Then : SwitchPINS(4)
        ElseIf tic = 3 Then : SwitchPINS(2)
        ElseIf tic = 4 Then : SwitchPINS(1) : tic = 0
        End If

    End Sub
    ''' <summary>
    ''' Energises two adjacent coils per step, 3, 6, 12, 9, where 9 pairs the last coil with the
    ''' first so the cycle closes.
    ''' </summary>
    Private Sub high_torque_stepping_forward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(3)
        ElseIf tic = 2 Then : SwitchPINS(6)
        ElseIf tic = 3 Then : SwitchPINS(12)
        ElseIf tic = 4 Then : SwitchPINS(9) : tic = 0
        End If
    End Sub
    Private Sub high_torque_stepping_backward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(9)
        ElseIf tic = 2 Then : SwitchPINS(12)
        ElseIf tic = 3 Then : SwitchPINS(6)
        ElseIf tic = 4 Then : SwitchPINS(3) : tic = 0
        End If
    End Sub
    ''' <summary>
    ''' Alternates one-coil and two-coil patterns, giving eight steps per cycle in place of four.
    ''' </summary>
    Private Sub half_stepping_forward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(1)
        ElseIf tic = 2 Then : SwitchPINS(3)
        ElseIf tic = 3 Then : SwitchPINS(2)
        ElseIf tic = 4 Then : SwitchPINS(6)
        ElseIf tic = 5 Then : SwitchPINS(4)
        ElseIf tic = 6 Then : SwitchPINS(12)
        ElseIf tic = 7 Then : SwitchPINS(8)
        ElseIf tic = 8 Then : SwitchPINS(9) : tic = 0
        End If

    End Sub
    Private Sub half_stepping_backward()
        tic = tic + 1
        If tic = 1 Then : SwitchPINS(9)
        ElseIf tic = 2 Then : SwitchPINS(8)
        ElseIf tic = 3 Then : SwitchPINS(12)
        ElseIf tic = 4 Then : SwitchPINS(4)
        ElseIf tic = 5 Then : SwitchPINS(6)
        ElseIf tic = 6 Then : SwitchPINS(2)
        ElseIf tic = 7 Then : SwitchPINS(3)
        ElseIf tic = 8 Then : SwitchPINS(1) : tic = 0
        End If
    End Sub
    ''' <summary>
    ''' Both stay Nothing until their combo boxes are first changed, and until then no branch in
    ''' TimerSequence_Tick matches, so ticks write nothing.
    ''' </summary>
    Dim direction, stepping As String


    ''' <summary>
    ''' The strings must match the combo items exactly; any other text leaves the tick doing
    ''' nothing.
    ''' </summary>
    Private Sub TimerSequence_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSequence.Tick
        If stepping = "Single Stepping" And direction = "Forward" Then : normal_stepping_forward()
        ElseIf stepping = "Single Stepping" And direction = "Backward" Then : normal_stepping_backward()
        ElseIf stepping = "High Torque Stepping" And direction = "Forward" Then : high_torque_stepping_forward()
        ElseIf stepping = "High Torque Stepping" And direction = "Backward" Then : high_torque_stepping_backward()
        ElseIf stepping = "Half Stepping" And direction = "Forward" Then : half_stepping_forward()
        ElseIf stepping = "Half Stepping" And direction = "Backward" Then : half_stepping_backward()
        End If
    End Sub
    ''' <summary>
    ''' Every output passes through here, so the port, the buttons and the status bar always show
    ''' the same value.
    ''' </summary>
    Private Function SwitchPINS(ByVal dec As Integer)

        Out(Val("&H" & 378), dec)

        C_Dec_2_Binary_Array(dec)
        status_bar.Text = "  Port Address: &H378 (888)  /   Data: " & dec
    End Function
    ''' <summary>
    ''' Splits dec into bits by subtracting powers of two from 128 down; for example 12 sets
    ''' switch(5)=8 and switch(4)=4 and clears the rest.
    ''' </summary>
    Private Function C_Dec_2_Binary_Array(ByVal dec As Integer)
        If (dec - 128 >= 0) Then : switch(9) = 128 : dec = dec - 128
        Else : switch(9) = 0
        End If
        If (dec - 64 >= 0) Then : switch(8) = 64 : dec = dec - 64
        Else : switch(8) = 0
        End If
        If (dec - 32 >= 0) Then : switch(7) = 32 : dec = dec - 32
        Else : switch(7) = 0
        End If
        If (dec - 16 >= 0) Then : switch(6) = 16 : dec = dec - 16
        Else : switch(6) = 0
        End If
        If (dec - 8 >= 0) Then : switch(5) = 8 : dec = dec - 8
        Else : switch(5) = 0
        End If
        If (dec - 4 >= 0) Then : switch(4) = 4 : dec = dec - 4
        Else : switch(4) = 0
        End If
        If (dec - 2 >= 0) Then : switch(3) = 2 : dec = dec - 2
        Else : switch(3) = 0
        End If
        If (dec - 1 >= 0) Then : switch(2) = 1 : dec = dec - 1
        Else : switch(2) = 0
        End If
        Display_Binary_Buttons(switch)
    End Function
    ''' <summary>
    ''' Shows only bits 0 to 3 (bin indices 2 to 5), which cover every value the stepping routines
    ''' send.
    ''' </summary>
    Private Sub Display_Binary_Buttons(ByVal bin() As Integer)
        If bin(2) > 0 Then : btn2.Text = 1 : btn2.BackColor = Color.LightGreen
        Else : btn2.Text = 0 : btn2.BackColor = Color.ForestGreen
        End If
        If bin(3) > 0 Then : btn3.Text = 1 : btn3.BackColor = Color.LightGreen
        Else : btn3.Text = 0 : btn3.BackColor = Color.ForestGreen
        End If
        If bin(4) > 0 Then : btn4.Text = 1 : btn4.BackColor = Color.LightGreen
        Else : btn4.Text = 0 : btn4.BackColor = Color.ForestGreen
        End If
        If bin(5) > 0 Then : btn5.Text = 1 : btn5.BackColor = Color.LightGreen
        Else : btn5.Text = 0 : btn5.BackColor = Color.ForestGreen
        End If

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        End
    End Sub
    Private Sub mnuConnections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnections.Click
        Dim frm_connections As New Connections
        frm_connections.ShowDialog()
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frm_about As New About
        frm_about.ShowDialog()
    End Sub

    ''' <summary>
    ''' Toggles the sequence timer, and the button caption shows the action the next click will
    ''' take.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If TimerSequence.Enabled = False Then
            TimerSequence.Enabled = True
            btnStart.Text = "Stop"
        ElseIf TimerSequence.Enabled = True Then
            TimerSequence.Enabled = False
            btnStart.Text = "Start"
        End If
    End Sub
    ''' <summary>
    ''' Example: forward single stepping at tic 1 has just output 1; (5 - 1) Mod 4 gives 0, so the
    ''' next backward tick outputs 8, the pattern before 1. Half stepping at tic 3 (output 2) maps
    ''' to 6, and the next tick outputs 3.
    ''' </summary>
    Private Sub cboDirection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDirection.SelectedIndexChanged
        ' The backward tables run the forward ones in reverse, so a reversal maps tic onto the
        ' other table: its next step is the pattern next to the current one. At tic 0 the other
        ' table starts at its first step, which repeats the last pattern of a full cycle.
        If tic > 0 And stepping = "Half Stepping" Then : tic = (9 - tic) Mod 8
        ElseIf tic > 0 Then : tic = (5 - tic) Mod 4
        End If
        direction = cboDirection.SelectedItem
    End Sub
    Private Sub cboStepping_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStepping.SelectedIndexChanged
        ' Every pattern shares tic, so it is reset here to begin the new pattern at its first
        ' step. Changing direction remaps it instead (see cboDirection_SelectedIndexChanged).
        tic = 0
        stepping = cboStepping.SelectedItem
    End Sub
    ''' <summary>
    ''' Turns every output off, but tic is left as it is, so a running sequence resumes from where
    ''' it was.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        SwitchPINS(0)
    End Sub
    ''' <summary>
    ''' Sets the delay between steps in milliseconds from the text box.
    ''' </summary>
    Private Sub txtSpeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpeed.TextChanged
        Try
            ' Text that isn't a number fails to convert, and a value below 1 is refused by the
            ' timer; both land in Catch, which writes 1 and so raises this event again, setting a
            ' 1 ms interval.
            TimerSequence.Interval = txtSpeed.Text
        Catch ex As Exception
            txtSpeed.Text = 1
        End Try

    End Sub
End Class
