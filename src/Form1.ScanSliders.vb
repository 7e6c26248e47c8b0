' Slider handlers turn the delay, pause, speed and level track bars into label text and shared
' form fields (DelayChange, PauseChange, ScanDelay, ScanLevel, Initial(1).I_Level). Timer4 and
' Timer5 each set Delay or Pause to "Run" on their first tick and then disable themselves.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TrackBarDelay_Scroll(sender As Object, e As EventArgs) Handles TrackBarDelay.Scroll
        ' Zero is the OFF position for the delay slider.
        If TrackBarDelay.Value = 0 Then
            DelayHyouji.Text = "OFF"
        Else
            DelayHyouji.Text = TrackBarDelay.Value & "s"
        End If
        ' Marks that the delay slider was moved; it is set on every scroll, even back to OFF.
        DelayChange = "ON"
    End Sub

    Private Sub TrackBarPause_Scroll(sender As Object, e As EventArgs) Handles TrackBarPause.Scroll
        ' For pause, OFF is the value 60, not 0.
        If TrackBarPause.Value = 60 Then
            PauseHyouji.Text = "OFF"
        Else
            PauseHyouji.Text = TrackBarPause.Value & "s"
        End If
        PauseChange = "ON"
    End Sub

    Private Sub TrackBarSpeed_Scroll(sender As Object, e As EventArgs) Handles TrackBarSpeed.Scroll
        SpeedHyouji.Text = TrackBarSpeed.Value
        ' Values 1 to 9 give (11 − value) × 10, so 4 gives 60, while 10 gives 1 rather than 10;
        ' any other value leaves ScanDelay unchanged.
        Select Case TrackBarSpeed.Value
            Case 10
                ScanDelay = 1
            Case 9
                ScanDelay = 10
            Case 8
                ScanDelay = 20
            Case 7
                ScanDelay = 30
            Case 6
                ScanDelay = 40
            Case 5
                ScanDelay = 50
            Case 4
                ScanDelay = 60
            Case 3
                ScanDelay = 70
            Case 2
                ScanDelay = 80
            Case 1
                ScanDelay = 90
        End Select
    End Sub

    Private Sub TrackBarLevel_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarLevel.ValueChanged
        ' The level is stored as a string in Initial(1) and as a number in ScanLevel.
        Initial(1).I_Level = CStr(TrackBarLevel.Value)
        ScanLevel = TrackBarLevel.Value
        LevelHyouji.Text = ScanLevel
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Delay = "Run"
        ' Disabling the timer inside its own tick makes it fire only once per enable.
        Timer4.Enabled = False
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Pause = "Run"
        Timer5.Enabled = False
    End Sub

    Private Sub LevelHyouji_TextChanged(sender As Object, e As EventArgs) Handles LevelHyouji.TextChanged
        If Port = "Open" And PrioBegin = "OFF" And PrioDialEnd = "OFF" Then
        End If
    End Sub

End Class
