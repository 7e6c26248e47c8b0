' Lets four sliders recolour the form while it runs. Each slider stores its value in a shared
' field, Color1 to Color4, and repaints one group of controls, using that value as the green part
' of an otherwise fixed colour. Sliders 1 to 3 act only while Port is "Open"; slider 4 always
' acts. The button group is repainted from the text of the mode and flag labels and from the
' ScanSw, HardScan, PrioListening and SrialCheck values, so what it shows depends on them as much
' as on Color3. cmdRedraw restores default values by moving the sliders, which runs the same
' handlers, and a separate slider and timer pair passes an LCD value on after a delay.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slider 1 sets the colour of Panel0 only. Color1 is written only inside the guard, so if the
    ''' slider moves while Port is not "Open", it can show a value that Color1 does not hold.
    ''' </summary>
    Private Sub TrackBarColor1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarColor1.ValueChanged
        ' Port is compared as text, so anything other than exactly "Open", including Nothing,
        ' skips both the store and the repaint.
        If Port = "Open" Then
            Color1 = TrackBarColor1.Value
            ' Red is 255, green is Color1 and blue is 0, so the panel runs from red at 0 to yellow
            ' at 255; the default 216 gives (255, 216, 0). Color.FromArgb throws if a component is
            ' outside 0 to 255, so the slider range must stay within that span.
            Panel0.BackColor = Color.FromArgb(255, Color1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Color2 must be stored before the call, because TrackBarBackColor reads the field, not the
    ''' slider.
    ''' </summary>
    Private Sub TrackBarColor2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarColor2.ValueChanged
        If Port = "Open" Then
            Color2 = TrackBarColor2.Value
            TrackBarBackColor()         '色の設定　TrackBar関連
        End If
    End Sub

    ''' <summary>
    ''' Paints the form and five setting sliders with one shared colour of red 60, green Color2,
    ''' blue 180; the default 110 gives (60, 110, 180). The sliders are set one by one next to the
    ''' form, so all six end up the same colour.
    ''' </summary>
    Private Sub TrackBarBackColor() '色の設定　TrackBar関連
        BackColor = Color.FromArgb(60, Color2, 180)
        TrackBarDelay.BackColor = Color.FromArgb(60, Color2, 180)
        TrackBarPause.BackColor = Color.FromArgb(60, Color2, 180)
        TrackBarSpeed.BackColor = Color.FromArgb(60, Color2, 180)
        TrackBarLevel.BackColor = Color.FromArgb(60, Color2, 180)
        TrackBarLcd.BackColor = Color.FromArgb(60, Color2, 180)
    End Sub

    ''' <summary>
    ''' Color3 is the highlight colour for every active button. It is stored first because
    ''' BotanBackColor reads the field rather than the slider.
    ''' </summary>
    Private Sub TrackBarColor3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarColor3.ValueChanged
        If Port = "Open" Then
            Color3 = TrackBarColor3.Value
            BotanBackColor()        '色の設定　ボタン関連
        End If
    End Sub

    ''' <summary>
    ''' Repaints each state button from the current state, not from the slider alone. An active
    ''' button gets (255, Color3, 0) with blue text and an inactive one gets white with black text;
    ''' the default 165 gives (255, 165, 0). Because state decides which buttons light up, calling
    ''' it with an unchanged Color3 still brings the highlights up to date.
    ''' </summary>
    Private Sub BotanBackColor()    '色の設定　ボタン関連
        '------------------------
        '各ボタンの背景色の設定
        '------------------------ 
        Select Case lblMode.Text    '各ボタンの背景色の設定
            ' Exactly one of the ten mode buttons is highlighted and the other nine are reset.
            ' Every case writes all twenty properties, so switching modes needs no separate
            ' clearing step. Text in lblMode that matches no case leaves all ten buttons as they
            ' were.
            Case "AUTO"
                cmdAut.BackColor = Color.FromArgb(255, Color3, 0)
                cmdAut.ForeColor = Color.Blue                     '青
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "WFM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.FromArgb(255, Color3, 0)
                cmdWfm.ForeColor = Color.Blue
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "NFM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.FromArgb(255, Color3, 0)
                cmdNfm.ForeColor = Color.Blue
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "AM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.FromArgb(255, Color3, 0)
                cmdAm.ForeColor = Color.Blue
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "USB"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.FromArgb(255, Color3, 0)
                cmdUsb.ForeColor = Color.Blue
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "LSB"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.FromArgb(255, Color3, 0)
                cmdLsb.ForeColor = Color.Blue
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "CW"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.FromArgb(255, Color3, 0)
                cmdCw.ForeColor = Color.Blue
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "SFM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.FromArgb(255, Color3, 0)
                cmdSfm.ForeColor = Color.Blue
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "WAM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.FromArgb(255, Color3, 0)
                cmdWam.ForeColor = Color.Blue
                cmdNam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
            Case "NAM"
                cmdAut.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdNam.BackColor = Color.FromArgb(255, Color3, 0)
                cmdNam.ForeColor = Color.Blue
        End Select      '各ボタンの背景色の設定
        ' Two-state flag: "ATT" highlights the button and empty text clears it. Any other text
        ' leaves cmdAtt untouched. The ADJ, NL, AFC and SHIFT blocks below follow the same pattern
        ' with their own label text.
        Select Case lblAtt.Text
            Case "ATT"
                cmdAtt.BackColor = Color.FromArgb(255, Color3, 0)
                cmdAtt.ForeColor = Color.Blue
            Case ""
                cmdAtt.BackColor = Color.White
                cmdAtt.ForeColor = Color.Black
        End Select      '各ボタンの背景色の設定
        Select Case lblAdj.Text
            Case "ADJ"
                cmdAdj.BackColor = Color.FromArgb(255, Color3, 0)
                cmdAdj.ForeColor = Color.Blue
            Case ""
                cmdAdj.BackColor = Color.White
                cmdAdj.ForeColor = Color.Black
        End Select      '各ボタンの背景色の設定
        ' For NL and AFC only BackColor is switched; their ForeColor is not touched in this
        ' method.
        Select Case lblNl.Text
            Case "NL"
                cmdNl.BackColor = Color.FromArgb(255, Color3, 0)
            Case ""
                cmdNl.BackColor = Color.White
        End Select      '各ボタンの背景色の設定
        Select Case lblAfc.Text
            Case "AFC"
                cmdAfc.BackColor = Color.FromArgb(255, Color3, 0)
            Case ""
                cmdAfc.BackColor = Color.White
        End Select      '各ボタンの背景色の設定
        Select Case lblShift.Text
            Case "SHIFT"
                cmdShift.BackColor = Color.FromArgb(255, Color3, 0)
                cmdShift.ForeColor = Color.Blue
            Case ""
                cmdShift.BackColor = Color.White
                cmdShift.ForeColor = Color.Black
        End Select      '各ボタンの背景色の設定
        ' cmdPrioSet follows lblPrio, with a third look inside the "PRIO" case that depends on
        ' PrioListening.
        Select Case lblPrio.Text
            Case "PRIO"
                ' With PrioListening "ON" the button is red on white whatever Color3 is, so the theme
                ' slider has no effect on it in that state.
                If PrioListening = "ON" Then
                    cmdPrioSet.BackColor = System.Drawing.Color.Red
                    cmdPrioSet.ForeColor = System.Drawing.Color.White
                Else
                    cmdPrioSet.BackColor = System.Drawing.Color.FromArgb(255, Color3, 0)
                    cmdPrioSet.ForeColor = Color.Blue
                End If
            ' Empty lblPrio clears the button whatever PrioListening holds.
            Case ""
                cmdPrioSet.BackColor = System.Drawing.Color.White
                cmdPrioSet.ForeColor = Color.Black
        End Select
        ' ScanSw drives two controls together, so the soft-scan button and the speed label always
        ' share one look. Any value other than "ON", Nothing included, paints both white.
        If ScanSw = "ON" Then
            cmdSoftScan.BackColor = Color.FromArgb(255, Color3, 0)
            cmdSoftScan.ForeColor = Color.Blue
            lblSpeedDisp.BackColor = Color.FromArgb(255, Color3, 0)
            lblSpeedDisp.ForeColor = Color.Blue
        Else
            cmdSoftScan.BackColor = Color.White
            cmdSoftScan.ForeColor = Color.Black
            lblSpeedDisp.BackColor = Color.White
            lblSpeedDisp.ForeColor = Color.Black
        End If
        ' HardScan follows the same rule: anything but exactly "ON" counts as off.
        If HardScan = "ON" Then
            cmdHardScan.BackColor = Color.FromArgb(255, Color3, 0)
            cmdHardScan.ForeColor = Color.Blue
        Else
            cmdHardScan.BackColor = Color.White
            cmdHardScan.ForeColor = Color.Black
        End If
        ' SrialCheck is tested as a number. Only 0 counts as off, so any non-zero value, negative
        ' included, highlights cmdCheck.
        If SrialCheck = 0 Then
            cmdCheck.BackColor = Color.White
            cmdCheck.ForeColor = Color.Black
        Else
            cmdCheck.BackColor = Color.FromArgb(255, Color3, 0)
            cmdCheck.ForeColor = Color.Blue
        End If
        ' lblFunction selects at most one button to highlight: a bank button for "0" to "19", or
        ' the band button. Unlike the mode block, no case here resets the other bank buttons to
        ' white, so they keep whatever colours they already had. Text outside these cases changes
        ' nothing.
        Select Case lblFunction.Text
            Case "0"
                cmdBank0.ForeColor = Color.Blue
                cmdBank0.BackColor = Color.FromArgb(255, Color3, 0)
            Case "1"
                cmdBank1.ForeColor = Color.Blue
                cmdBank1.BackColor = Color.FromArgb(255, Color3, 0)
            Case "2"
                cmdBank2.ForeColor = Color.Blue
                cmdBank2.BackColor = Color.FromArgb(255, Color3, 0)
            Case "3"
                cmdBank3.ForeColor = Color.Blue
                cmdBank3.BackColor = Color.FromArgb(255, Color3, 0)
            Case "4"
                cmdBank4.ForeColor = Color.Blue
                cmdBank4.BackColor = Color.FromArgb(255, Color3, 0)
            Case "5"
                cmdBank5.ForeColor = Color.Blue
                cmdBank5.BackColor = Color.FromArgb(255, Color3, 0)
            Case "6"
                cmdBank6.ForeColor = Color.Blue
                cmdBank6.BackColor = Color.FromArgb(255, Color3, 0)
            Case "7"
                cmdBank7.ForeColor = Color.Blue
                cmdBank7.BackColor = Color.FromArgb(255, Color3, 0)
            Case "8"
                cmdBank8.ForeColor = Color.Blue
                cmdBank8.BackColor = Color.FromArgb(255, Color3, 0)
            Case "9"
                cmdBank9.ForeColor = Color.Blue
                cmdBank9.BackColor = Color.FromArgb(255, Color3, 0)
            Case "10"
                cmdBank10.ForeColor = Color.Blue
                cmdBank10.BackColor = Color.FromArgb(255, Color3, 0)
            Case "11"
                cmdBank11.ForeColor = Color.Blue
                cmdBank11.BackColor = Color.FromArgb(255, Color3, 0)
            Case "12"
                cmdBank12.ForeColor = Color.Blue
                cmdBank12.BackColor = Color.FromArgb(255, Color3, 0)
            Case "13"
                cmdBank13.ForeColor = Color.Blue
                cmdBank13.BackColor = Color.FromArgb(255, Color3, 0)
            Case "14"
                cmdBank14.ForeColor = Color.Blue
                cmdBank14.BackColor = Color.FromArgb(255, Color3, 0)
            Case "15"
                cmdBank15.ForeColor = Color.Blue
                cmdBank15.BackColor = Color.FromArgb(255, Color3, 0)
            Case "16"
                cmdBank16.ForeColor = Color.Blue
                cmdBank16.BackColor = Color.FromArgb(255, Color3, 0)
            Case "17"
                cmdBank17.ForeColor = Color.Blue
                cmdBank17.BackColor = Color.FromArgb(255, Color3, 0)
            Case "18"
                cmdBank18.ForeColor = Color.Blue
                cmdBank18.BackColor = Color.FromArgb(255, Color3, 0)
            Case "19"
                cmdBank19.ForeColor = Color.Blue
                cmdBank19.BackColor = Color.FromArgb(255, Color3, 0)
            ' "BAND" lights cmdBand instead of a numbered bank, following the same highlight rule.
            Case "BAND"
                cmdBand.ForeColor = Color.Blue
                cmdBand.BackColor = Color.FromArgb(255, Color3, 0)
        End Select      '各ボタンの背景色の設定
    End Sub

    ''' <summary>
    ''' Unlike sliders 1 to 3 there is no Port check, so the page colours change even while Port is
    ''' not "Open".
    ''' </summary>
    Private Sub TrackBarColor4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarColor4.ValueChanged
        Color4 = TrackBarColor4.Value
        HyouBackColor()         '色の設定　表関連
    End Sub

    ''' <summary>
    ''' Colours the three edit and log pages (224, Color4, 224); the default 227 gives (224, 227,
    ''' 224), a pale green. Color.FromArgb throws if Color4 is outside 0 to 255.
    ''' </summary>
    Private Sub HyouBackColor() '色の設定　表関連
        BankBandEditPage.BackColor = Color.FromArgb(224, Color4, 224)
        PanelEditPage.BackColor = Color.FromArgb(224, Color4, 224)
        LogPage.BackColor = Color.FromArgb(224, Color4, 224)
    End Sub

    ''' <summary>
    ''' Restores the defaults by moving the sliders rather than by calling the painters. Each change
    ''' to Value raises ValueChanged, which runs the handlers above. A slider already at its default
    ''' raises no event, so nothing is repainted for it. With Port not "Open", the first three
    ''' handlers skip the repaint.
    ''' </summary>
    Private Sub cmdRedraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRedraw.Click
        ' The fields are set before the sliders, so they hold the defaults even when a handler
        ' skips its store. Setting a slider's Value outside its Minimum to Maximum throws, so
        ' these four numbers must stay inside each slider's range.
        Color1 = 216
        Color2 = 110
        Color3 = 165
        Color4 = 227
        TrackBarColor1.Value = Color1
        TrackBarColor2.Value = Color2
        TrackBarColor3.Value = Color3
        TrackBarColor4.Value = Color4
    End Sub

    ''' <summary>
    ''' Each user scroll step arms Timer14 for 500 ms instead of passing the value on at once. The
    ''' tick reads the slider when it fires, so it sees the latest position. Changing
    ''' TrackBarLcd.Value in code does not raise Scroll, so it never arms the timer.
    ''' </summary>
    Private Sub TrackBarLcd_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarLcd.Scroll
        Timer14.Interval = 500
        Timer14.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables itself after one tick, so each arming gives one update. The Integer Value is
    ''' assigned to Text, which Option Strict Off allows as an implicit conversion to its decimal
    ''' string; for example, 7 becomes "7". LcdBritnessChange is set to "ON" here and is not cleared
    ''' by any code in this class file.
    ''' </summary>
    Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        LcdHyouji.Text = TrackBarLcd.Value
        LcdBritnessChange = "ON"
        Timer14.Enabled = False
    End Sub

End Class
