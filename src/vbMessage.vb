' Shows a message window whose text, buttons and captions come from shared MESSAGE_ values, and
' writes the clicked choice back to MESSAGE_Response. Load picks the buttons and starts a timer
' that fades the form in. A user close is first cancelled so the same timer can fade the form out,
' and the timer's last tick closes it for real. Form_Opening and Form_Closing tell the tick
' handler which way to run, and My_Opacity holds the level between ticks.
Option Explicit On
Option Infer Off

Imports System.Drawing
Public Class vbMessage

    ''' <summary>
    ''' Form_Opening makes each tick fade in. Form_Closing also marks that the fade-out has begun,
    ''' so the later Close is let through.
    ''' </summary>
    Public Form_Opening As Boolean
    Public Form_Closing As Boolean
    ''' <summary>
    ''' Decimal keeps the 0.05 steps exact, so the equality tests in the tick handler reach 0.95 and
    ''' 0 without drift. It starts at its default of 0 unless set beforehand.
    ''' </summary>
    Public My_Opacity As Decimal

    Private Sub vbMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'POSIZIONE
        Me.Location = New Point(vbPrincipale.Location.X + CInt((vbPrincipale.Width - Me.Width) / 2), vbPrincipale.Location.Y + CInt((vbPrincipale.Height - Me.Height) / 2))
        Me.AllowTransparency = True

        ' In the YESNOCANCEL case all three labels show, and the OK label serves as the middle
        ' button.
        If MESSAGE_Type = MSG_TYPE.MSG_TYPE_NONE Then
            Me.lblMESSAGE_CMD_YES.Visible = False
            Me.lblMESSAGE_CMD_OK.Visible = False
            Me.lblMESSAGE_CMD_NO.Visible = False
        ElseIf MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY Then
            Me.lblMESSAGE_CMD_YES.Visible = False
            Me.lblMESSAGE_CMD_OK.Visible = True
            Me.lblMESSAGE_CMD_NO.Visible = False
        ElseIf MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO Then
            Me.lblMESSAGE_CMD_YES.Visible = True
            Me.lblMESSAGE_CMD_OK.Visible = False
            Me.lblMESSAGE_CMD_NO.Visible = True
        ElseIf MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNOCANCEL Then
            Me.lblMESSAGE_CMD_YES.Visible = True
            Me.lblMESSAGE_CMD_OK.Visible = True
            Me.lblMESSAGE_CMD_NO.Visible = True
        End If
        Me.lblMESSAGE_TEXT.Text = MESSAGE_Testo
        Me.lblMESSAGE_CMD_YES.Text = MESSAGE_Comando_01
        Me.lblMESSAGE_CMD_OK.Text = MESSAGE_Comando_02
        Me.lblMESSAGE_CMD_NO.Text = MESSAGE_Comando_03

        Me.Form_Opening = True
        Me.Form_Closing = False

        'ATTIVAZIONE TIMER PER EFFETTO FADE IN
        Me.timerFADE.Interval = 50
        ' The first tick waits 50 ms, and the tick handler then shortens the interval to 25 ms.
        Me.timerFADE.Enabled = True

    End Sub

    Private Sub vbMessage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Form.Close also reports UserClosing, so the Form_Closing test is what lets the timer's
        ' own Close at opacity 0 pass instead of being cancelled again.
        If e.CloseReason = CloseReason.UserClosing And Me.Form_Closing = False Then
            Me.Form_Opening = False
            Me.Form_Closing = True
            ' The fade-out always restarts from 0.95, whatever level the fade-in reached, and its
            ' first step waits 250 ms.
            Me.My_Opacity = 0.95D
            Me.timerFADE.Interval = 250
            Me.timerFADE.Enabled = True
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Fading in from 0 runs 0.05, 0.10 … 0.90, 0.95, which is raised to 0.99 and stops the timer,
    ''' for 19 ticks. Fading out from 0.95 drops 0.05 per tick and reaches 0 after 19 ticks, then
    ''' closes the form.
    ''' </summary>
    Private Sub timerFADE_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerFADE.Tick

        If Me.Form_Opening = True Then
            'FORM IN APERTURA - EFFETTO FADE_IN
            'VALORE TICK DEL TIMER
            Me.timerFADE.Interval = 25

            'VALORE TRASPARENZA DEL FORM
            Me.My_Opacity = Me.My_Opacity + 0.05D

            If Me.My_Opacity = 0.95 Then
                Me.My_Opacity = 0.99D
            End If

            Me.Opacity = Me.My_Opacity

            'CONTROLLO CONCLUSIONE OPERAZIONE DI APERTURA
            If Me.My_Opacity = 0.99D Then
                'DISABILITO IL TIMER
                Me.timerFADE.Enabled = False
            End If
        Else
            'FORM IN CHIUSURA - EFFETTO FADE_OUT
            'VALORE TICK DEL TIMER
            Me.timerFADE.Interval = 25

            'VALORE TRASPARENZA DEL FORM
            Me.My_Opacity = Me.My_Opacity - 0.05D
            Me.Opacity = Me.My_Opacity

            'CONTROLLO CONCLUSIONE OPERAZIONE DI CHIUSURA
            If Me.My_Opacity = 0 Then
                'DISABILITO IL TIMER
                Me.timerFADE.Enabled = False

                'CHIUDO IL FORM
                Me.Close()
            End If
        End If

    End Sub

    Private Sub lblMESSAGE_CMD_YES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMESSAGE_CMD_YES.Click

        ' The response is stored before Close, so it is already set while the form fades out.
        MESSAGE_Response = MSG_RESP.MSG_RESP_YES
        'CHIUDO IL FORM
        Me.Close()

    End Sub

    Private Sub lblMESSAGE_CMD_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMESSAGE_CMD_OK.Click

        MESSAGE_Response = MSG_RESP.MSG_RESP_OK
        'CHIUDO IL FORM
        Me.Close()

    End Sub

    Private Sub lblMESSAGE_CMD_NO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMESSAGE_CMD_NO.Click

        MESSAGE_Response = MSG_RESP.MSG_RESP_NO
        'CHIUDO IL FORM
        Me.Close()

    End Sub

End Class
