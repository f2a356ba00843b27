' Handles the PIN screens of the configuration menu: confirming a PIN change, and the panels that
' enable and disable the PIN. Each panel has four one-digit text boxes. Their KeyPress handlers
' keep the real digits in shared string arrays, indexed by each box's Tag, and show only "*" in
' the box. The eye picture shows the stored digits while it is held down. The confirm handlers
' join the four array slots into one string and check it in a fixed order, stopping at the first
' failure with a one-button message. On success they save the PIN and then restart the cycle timer
' with task code 1.
Partial Public Class vbPrincipale
    Inherits Form


#Region "               MENU_01 - CONFIGURAZIONE - MODIFICA PIN"


''' <summary>
''' Confirms a PIN change using three four-slot arrays: the current PIN, the new PIN and its
''' confirmation. Checks run in order, and each failure shows its message and exits. A length or
''' mismatch failure leaves the typed entries in place so the user can correct them. A failed
''' verification, a rejected new PIN or a failed save instead calls
''' INTERFACE_Inizializza_SUBMENU_XX_PINMOD, which resets the panel.
''' </summary>
Private Sub lblSUBMENU_XX_PINMOD_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINMOD_CMD_02.Click
  Dim pinResult As Boolean

  Dim PIN_OLD_STR As String
  Dim PIN_OLD_NUM As Integer
  Dim PIN_NEW_STR As String
  Dim PIN_NEW_NUM As Integer
  Dim PIN_CNF_STR As String
  Dim PIN_CNF_NUM As Integer

  ' Each slot holds "" or one digit, so the joined string reaches length 4 only when all four
  ' slots are filled. For example, "1","","3","4" joins to "134", which has length 3 and fails
  ' check (1).
  PIN_OLD_STR = RCQ500W00_PIN_Modify_01_STR(0) & RCQ500W00_PIN_Modify_01_STR(1) & RCQ500W00_PIN_Modify_01_STR(2) & RCQ500W00_PIN_Modify_01_STR(3)
  PIN_OLD_NUM = Val(PIN_OLD_STR)
  PIN_NEW_STR = RCQ500W00_PIN_Modify_02_STR(0) & RCQ500W00_PIN_Modify_02_STR(1) & RCQ500W00_PIN_Modify_02_STR(2) & RCQ500W00_PIN_Modify_02_STR(3)
  PIN_NEW_NUM = Val(PIN_NEW_STR)
  PIN_CNF_STR = RCQ500W00_PIN_Modify_03_STR(0) & RCQ500W00_PIN_Modify_03_STR(1) & RCQ500W00_PIN_Modify_03_STR(2) & RCQ500W00_PIN_Modify_03_STR(3)
  PIN_CNF_NUM = Val(PIN_CNF_STR)


  ' (1) VERIFICA LUNGHEZZA PIN ----------------------------------------------
  If PIN_OLD_STR.Length < 4 Or PIN_NEW_STR.Length < 4 Or PIN_CNF_STR.Length < 4 Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(281) '"LUNGHEZZA PIN NON VALIDO" 
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    Exit Sub
  End If

  ' (2) VERIFICA VECCHIO PIN ------------------------------------------------
  pinResult = RCQ500W00_Pin_VERIFY(PIN_OLD_STR)
  ' Only the joined current-PIN string is passed to RCQ500W00_Pin_VERIFY. A False result aborts
  ' the change before the new PIN is looked at.
  If pinResult = False Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(282) '"PIN ATTUALE NON VALIDO"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    INTERFACE_Inizializza_SUBMENU_XX_PINMOD()
    Exit Sub
  End If

  ' (3) VERIFICA NUOVO PIN E CONFERMA PIN -----------------------------------
  If PIN_NEW_STR <> PIN_CNF_STR Then
    ' The comparison is on the joined strings, so "1234" against "1243" fails here even though
    ' both passed the length check.
    MESSAGE_Testo = INTERFACE_CaricaStringa(283) '"PIN NON UGUALI TRA LORO"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    Exit Sub
  End If

  ' (4) VERIFICA NUOVO PIN DIVERSO DAL PRECEDENTE ---------------------------
  If PIN_NEW_STR = "0000" Or PIN_NEW_STR = PIN_OLD_STR Then
    ' Rejects a new PIN of "0000" and a new PIN equal to the current one, e.g. current "1234" with
    ' new "1234".
    MESSAGE_Testo = INTERFACE_CaricaStringa(284) '"NUOVO PIN SIMILE AL PRECEDENTE"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    INTERFACE_Inizializza_SUBMENU_XX_PINMOD()
    Exit Sub
  End If

  ' (5) SALVATAGGIO NEW PIN ---------------------------------------------
  Dim pinNewResult As Boolean
  ' The new PIN is saved only after all four checks pass; a False result from RCQ500W00_Pin_SAVE
  ' shows the save-failed message.
  pinNewResult = RCQ500W00_Pin_SAVE(PIN_NEW_STR)
  If pinNewResult = False Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(237) '"SALVATAGGIO DATI FALLITO"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    INTERFACE_Inizializza_SUBMENU_XX_PINMOD()
    Exit Sub
  End If

  ' The success message is modal, so the cycle restart below runs only after the user closes it.
  MESSAGE_Testo = INTERFACE_CaricaStringa(285) '"PASSWORD MODIFICATA CORRETTAMENTE"  
  MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
  MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
  MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
  MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
  Me.BringToFront()
  vbMessage.ShowDialog()

  ' Sets flag 0 of ctrlCICLO and task code 1, then turns the timer off and on again. This restarts
  ' its countdown, so the next tick comes after 5 ms and handles the new task code.
  ctrlCICLO.Set(0, True) 'PAUSA DEL CICLO
  CICLO_Task_CODE = 1
  timerCICLO.Enabled = False
  timerCICLO.Interval = 5
  timerCICLO.Enabled = True

End Sub

''' <summary>
''' Prepares the enable-PIN panel: loads the labels, empties both four-box groups and their digit
''' arrays, links the arrays to the boxes and puts focus on the first box.
''' </summary>
Sub INTERFACE_Inizializza_SUBMENU_XX_PINENA()

  ' Layout is suspended while many control properties change and resumed at the end, so the panel
  ' is laid out once.
  panelSUBMENU_XX_PINENA.SuspendLayout()
    
  
  ' Titolo 01 del SUBMENU_XX : PASSWORD
  lblSUBMENU_XX_PINENA_TITLE.Text = INTERFACE_CaricaStringa(289) '"ABILITA PASSWORD"
  ' Each Tag keeps the same string number that was used to load the control's text.
  lblSUBMENU_XX_PINENA_TITLE.Tag = 289
  ' Titolo 02 del SUBMENU_XX : N.D.
  lblSUBMENU_XX_PINENA_SUBTITLE.Text = INTERFACE_CaricaStringa(275) '" . . . . . . . . . . "
  lblSUBMENU_XX_PINENA_SUBTITLE.Tag = 275
  ' Comando 01 per uscire senza salvare 
  lblSUBMENU_XX_PINENA_CMD_01.Text = INTERFACE_CaricaStringa(26) '"INDIETRO"
  lblSUBMENU_XX_PINENA_CMD_01.Tag = 26
  ' Comando 02 per salvare ed uscire 
  lblSUBMENU_XX_PINENA_CMD_02.Text = INTERFACE_CaricaStringa(277) '"ENABLE"
  lblSUBMENU_XX_PINENA_CMD_02.Tag = 277


  ' checkBox 01 del SUBMENU_XX : 
  grbSUBMENU_XX_PINENA_CTRL_01.Text = INTERFACE_CaricaStringa(279) '"PASSWORD"
  grbSUBMENU_XX_PINENA_CTRL_01.Tag = 279

  txtSUBMENU_XX_PINENA_CTRL_01_01.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_01_02.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_01_03.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_01_04.Text = ""

  ' The arrays are cleared together with the boxes. If an array kept an old digit while its box
  ' was empty, the join in the confirm handler would still count that digit.
  RCQ500W00_PIN_Enable_01_STR(0) = ""
  RCQ500W00_PIN_Enable_01_STR(1) = ""
  RCQ500W00_PIN_Enable_01_STR(2) = ""
  RCQ500W00_PIN_Enable_01_STR(3) = ""

  ' These control arrays let the KeyPress handlers move focus to the next box by position (index +
  ' 1) without naming each control.
  RCQ500W00_PIN_Enable_01_TXT(0) = txtSUBMENU_XX_PINENA_CTRL_01_01
  RCQ500W00_PIN_Enable_01_TXT(1) = txtSUBMENU_XX_PINENA_CTRL_01_02
  RCQ500W00_PIN_Enable_01_TXT(2) = txtSUBMENU_XX_PINENA_CTRL_01_03
  RCQ500W00_PIN_Enable_01_TXT(3) = txtSUBMENU_XX_PINENA_CTRL_01_04

  pictSUBMENU_XX_PINENA_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
  
  ' checkBox 02 del SUBMENU_XX : 
  grbSUBMENU_XX_PINENA_CTRL_02.Text = INTERFACE_CaricaStringa(280) '"CONFERMA"
  grbSUBMENU_XX_PINENA_CTRL_02.Tag = 280

  txtSUBMENU_XX_PINENA_CTRL_02_01.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_02_02.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_02_03.Text = ""
  txtSUBMENU_XX_PINENA_CTRL_02_04.Text = ""

  RCQ500W00_PIN_Enable_02_STR(0) = ""
  RCQ500W00_PIN_Enable_02_STR(1) = ""
  RCQ500W00_PIN_Enable_02_STR(2) = ""
  RCQ500W00_PIN_Enable_02_STR(3) = ""

  RCQ500W00_PIN_Enable_02_TXT(0) = txtSUBMENU_XX_PINENA_CTRL_02_01
  RCQ500W00_PIN_Enable_02_TXT(1) = txtSUBMENU_XX_PINENA_CTRL_02_02
  RCQ500W00_PIN_Enable_02_TXT(2) = txtSUBMENU_XX_PINENA_CTRL_02_03
  RCQ500W00_PIN_Enable_02_TXT(3) = txtSUBMENU_XX_PINENA_CTRL_02_04

  pictSUBMENU_XX_PINENA_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

  ' Focus goes to the first PIN box, so typing can start at once.
  txtSUBMENU_XX_PINENA_CTRL_01_01.Focus()
  
  panelSUBMENU_XX_PINENA.ResumeLayout()
End Sub
''' <summary>
''' Stores the digit typed in one of the first four boxes. The box's Tag is used as a 0 to 3 index
''' into RCQ500W00_PIN_Enable_01_STR.
''' </summary>
Private Sub txtSUBMENU_XX_PINENA_CTRL_01_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINENA_CTRL_01_04.KeyPress, txtSUBMENU_XX_PINENA_CTRL_01_03.KeyPress, txtSUBMENU_XX_PINENA_CTRL_01_02.KeyPress, txtSUBMENU_XX_PINENA_CTRL_01_01.KeyPress
  Dim index As Integer = CType(sender, TextBox).Tag
  ' Only the digits 0 to 9 and Backspace (Chr(8)) are in the allowed string. Any other key has
  ' IndexOf = -1 and is cancelled through e.Handled.
  If ("0123456789" & Chr(8)).IndexOf(e.KeyChar) = -1 Then
    ' BLOCCA OGNI CARATTERE CHE NON RIENTRA NEL NUMERICO + Backspace
    e.Handled = True
  Else
    ' Backspace empties only this box's slot in the array. The key is not cancelled, so the
    ' TextBox handles it as well.
    If CStr(e.KeyChar) = Chr(8) Then
      ' TOGLI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Enable_01_STR(index) = ""
    Else
      ' AGGIUNGI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Enable_01_STR(index) = CStr(e.KeyChar)
      ' The real digit is already stored in the array, so the character passed on to the box is
      ' swapped for "*".
      e.KeyChar = CStr("*")

      If index < 3 Then
        RCQ500W00_PIN_Enable_01_TXT(index + 1).Focus()
      Else
        ' After the fourth digit of the first group, focus moves to the first box of the
        ' confirmation group.
        RCQ500W00_PIN_Enable_02_TXT(0).Focus()
      End If
    End If
  End If
End Sub
''' <summary>
''' Selecting the existing "*" when a box gets focus means a typed digit replaces it instead of
''' being added beside it.
''' </summary>
Private Sub txtSUBMENU_XX_PINENA_CTRL_01_xx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSUBMENU_XX_PINENA_CTRL_01_04.GotFocus, txtSUBMENU_XX_PINENA_CTRL_01_03.GotFocus, txtSUBMENU_XX_PINENA_CTRL_01_02.GotFocus, txtSUBMENU_XX_PINENA_CTRL_01_01.GotFocus
  Dim TB As TextBox = CType(sender, TextBox)
  If TB.Text.Length > 0 Then
    TB.SelectAll()
  End If 
End Sub
''' <summary>
''' Same logic as the first group but writes to RCQ500W00_PIN_Enable_02_STR. After the fourth digit,
''' focus goes to the ENABLE command label.
''' </summary>
Private Sub txtSUBMENU_XX_PINENA_CTRL_02_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINENA_CTRL_02_04.KeyPress, txtSUBMENU_XX_PINENA_CTRL_02_03.KeyPress, txtSUBMENU_XX_PINENA_CTRL_02_02.KeyPress, txtSUBMENU_XX_PINENA_CTRL_02_01.KeyPress
  Dim index As Integer = CType(sender, TextBox).Tag
  If ("0123456789" & Chr(8)).IndexOf(e.KeyChar) = -1 Then
    ' BLOCCA OGNI CARATTERE CHE NON RIENTRA NEL NUMERICO + Backspace
    e.Handled = True
  Else
    If CStr(e.KeyChar) = Chr(8) Then
      ' TOGLI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Enable_02_STR(index) = ""
    Else
      ' AGGIUNGI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Enable_02_STR(index) = CStr(e.KeyChar)
      e.KeyChar = CStr("*")

      If index < 3 Then
        RCQ500W00_PIN_Enable_02_TXT(index + 1).Focus()
      Else
        lblSUBMENU_XX_PINENA_CMD_02.Focus()
      End If
    End If
  End If
End Sub
Private Sub txtSUBMENU_XX_PINENA_CTRL_02_xx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSUBMENU_XX_PINENA_CTRL_02_04.GotFocus, txtSUBMENU_XX_PINENA_CTRL_02_03.GotFocus, txtSUBMENU_XX_PINENA_CTRL_02_02.GotFocus, txtSUBMENU_XX_PINENA_CTRL_02_01.GotFocus
  Dim TB As TextBox = CType(sender, TextBox)
  If TB.Text.Length > 0 Then
    TB.SelectAll()
  End If
End Sub
''' <summary>
''' While the eye picture is held down, the boxes show the real digits from the array and the
''' picture changes to the closed-eye image.
''' </summary>
Private Sub pictSUBMENU_XX_PINENA_CTRL_01_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_01.MouseDown
  pictSUBMENU_XX_PINENA_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO

  txtSUBMENU_XX_PINENA_CTRL_01_01.Text = RCQ500W00_PIN_Enable_01_STR(0)
  txtSUBMENU_XX_PINENA_CTRL_01_02.Text = RCQ500W00_PIN_Enable_01_STR(1)
  txtSUBMENU_XX_PINENA_CTRL_01_03.Text = RCQ500W00_PIN_Enable_01_STR(2)
  txtSUBMENU_XX_PINENA_CTRL_01_04.Text = RCQ500W00_PIN_Enable_01_STR(3)
End Sub
Private Sub pictSUBMENU_XX_PINENA_CTRL_02_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_02.MouseDown
  pictSUBMENU_XX_PINENA_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO

  txtSUBMENU_XX_PINENA_CTRL_02_01.Text = RCQ500W00_PIN_Enable_02_STR(0)
  txtSUBMENU_XX_PINENA_CTRL_02_02.Text = RCQ500W00_PIN_Enable_02_STR(1)
  txtSUBMENU_XX_PINENA_CTRL_02_03.Text = RCQ500W00_PIN_Enable_02_STR(2)
  txtSUBMENU_XX_PINENA_CTRL_02_04.Text = RCQ500W00_PIN_Enable_02_STR(3)
End Sub
''' <summary>
''' On release, only non-empty boxes are reset to "*", so empty slots stay visibly empty.
''' </summary>
Private Sub pictSUBMENU_XX_PINENA_CTRL_01_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_01.MouseUp
  pictSUBMENU_XX_PINENA_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

  If txtSUBMENU_XX_PINENA_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_01.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_02.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_03.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_04.Text = "*"
End Sub
Private Sub pictSUBMENU_XX_PINENA_CTRL_02_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_02.MouseUp
  pictSUBMENU_XX_PINENA_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

  If txtSUBMENU_XX_PINENA_CTRL_02_01.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_01.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_02.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_02.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_03.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_03.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_04.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_04.Text = "*"
End Sub
''' <summary>
''' Masks the digits again if the pointer leaves the picture, which also covers the case where the
''' button is released outside it and MouseUp does not re-mask through this picture.
''' </summary>
Private Sub pictSUBMENU_XX_PINENA_CTRL_01_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_01.MouseLeave
  pictSUBMENU_XX_PINENA_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
  If txtSUBMENU_XX_PINENA_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_01.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_02.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_03.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_01_04.Text = "*"
End Sub
Private Sub pictSUBMENU_XX_PINENA_CTRL_02_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINENA_CTRL_02.MouseLeave
  pictSUBMENU_XX_PINENA_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
  If txtSUBMENU_XX_PINENA_CTRL_02_01.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_01.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_02.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_02.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_03.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_03.Text = "*"
  If txtSUBMENU_XX_PINENA_CTRL_02_04.Text <> "" Then txtSUBMENU_XX_PINENA_CTRL_02_04.Text = "*"
End Sub
''' <summary>
''' Hover effect for both command labels: DimGray while the pointer is over a label, DarkGray after
''' it leaves.
''' </summary>
Private Sub lblSUBMENU_XX_PINENA_CMD_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINENA_CMD_02.MouseEnter, lblSUBMENU_XX_PINENA_CMD_01.MouseEnter
  CType(sender, Label).ForeColor = Color.DimGray
End Sub
Private Sub lblSUBMENU_XX_PINENA_CMD_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINENA_CMD_02.MouseLeave, lblSUBMENU_XX_PINENA_CMD_01.MouseLeave
  CType(sender, Label).ForeColor = Color.DarkGray
End Sub
''' <summary>
''' Back command: hides the enable panel without saving and re-enables panelSUBMENU_01. The typed
''' digits stay in the arrays until the panel is initialised again.
''' </summary>
Private Sub lblSUBMENU_XX_PINENA_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINENA_CMD_01.Click
  panelSUBMENU_XX_PINENA.SendToBack()
  panelSUBMENU_XX_PINENA.Visible = False
  panelSUBMENU_01.Enabled = True
End Sub
''' <summary>
''' Enables the PIN from the two enable-panel groups. There is no current-PIN check here. The order
''' is length, match, the "0000" check and then save, and each failure exits after its message.
''' </summary>
Private Sub lblSUBMENU_XX_PINENA_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINENA_CMD_02.Click
  Dim PIN_NEW_STR As String
  Dim PIN_NEW_NUM As Integer
  Dim PIN_CNF_STR As String
  Dim PIN_CNF_NUM As Integer

  ' The same join as in the change handler: a missing digit makes the length less than 4, which
  ' fails check (1).
  PIN_NEW_STR = RCQ500W00_PIN_Enable_01_STR(0) & RCQ500W00_PIN_Enable_01_STR(1) & RCQ500W00_PIN_Enable_01_STR(2) & RCQ500W00_PIN_Enable_01_STR(3)
  PIN_NEW_NUM = Val(PIN_NEW_STR)
  PIN_CNF_STR = RCQ500W00_PIN_Enable_02_STR(0) & RCQ500W00_PIN_Enable_02_STR(1) & RCQ500W00_PIN_Enable_02_STR(2) & RCQ500W00_PIN_Enable_02_STR(3)
  PIN_CNF_NUM = Val(PIN_CNF_STR)

  ' (1) VERIFICA LUNGHEZZA PIN ----------------------------------------------
  If PIN_NEW_STR.Length < 4 Or PIN_CNF_STR.Length < 4 Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(281) '"LUNGHEZZA PIN NON VALIDO" 
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    Exit Sub
  End If

  ' (2) VERIFICA NUOVO PIN E CONFERMA PIN -----------------------------------
  If PIN_NEW_STR <> PIN_CNF_STR Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(283) '"PIN NON UGUALI TRA LORO"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    Exit Sub
  End If

  ' (3) VERIFICA NUOVO PIN DIVERSO DAL PRECEDENTE ---------------------------
  If PIN_CNF_STR = "0000" Then
    ' Both strings are equal at this point, so testing only the confirmation rejects "0000" for
    ' both. This failure also resets the panel.
    MESSAGE_Testo = INTERFACE_CaricaStringa(290) '"IL NUOVO PIN DEVE ESSERE DIVERSO DAL PRECEDENTE"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    INTERFACE_Inizializza_SUBMENU_XX_PINENA()
    Exit Sub
  End If

  ' (4) SALVATAGGIO NEW PIN ---------------------------------------------
  Dim pinNewResult As Boolean
  ' The confirmation string is saved; after check (2) it equals the new string.
  pinNewResult = RCQ500W00_Pin_SAVE(PIN_CNF_STR)
  If pinNewResult = False Then
    MESSAGE_Testo = INTERFACE_CaricaStringa(237) '"SALVATAGGIO DATI FALLITO"  
    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
    Me.BringToFront()
    vbMessage.ShowDialog()
    INTERFACE_Inizializza_SUBMENU_XX_PINENA()
    Exit Sub
  End If
  ' Ricarica dopo aver cambiato il pin il valore numerico dei tentativi a disposizione 
  RCQ500W00_PIN_Tentativi = 5
  ' The attempt counter is written back only after the PIN itself has been saved.
  RCQ500W00_PinTent_SAVE()

  MESSAGE_Testo = INTERFACE_CaricaStringa(292) '"PIN ABILITATO CORRETTAMENTE"  
  MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)  '"" 
  MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) '"CONTINUA" 
  MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)  '"" 
  MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY      'Standard - 3 comandi 
  Me.BringToFront()
  vbMessage.ShowDialog()

  ' The same cycle restart as after a PIN change: flag 0 of ctrlCICLO, task code 1 and a 5 ms
  ' timer restart.
  ctrlCICLO.Set(0, True) 'PAUSA DEL CICLO
  CICLO_Task_CODE = 1
  timerCICLO.Enabled = False
  timerCICLO.Interval = 5
  timerCICLO.Enabled = True

End Sub

''' <summary>
''' Prepares the disable-PIN panel. Unlike the enable panel, it has only one group of four boxes and
''' one array, RCQ500W00_PIN_Disable_01_STR.
''' </summary>
Sub INTERFACE_Inizializza_SUBMENU_XX_PINDIS()

  panelSUBMENU_XX_PINDIS.SuspendLayout()


  ' Titolo 01 del SUBMENU_XX : PASSWORD
  lblSUBMENU_XX_PINDIS_TITLE.Text = INTERFACE_CaricaStringa(288) '"DISABILITA PASSWORD"
  lblSUBMENU_XX_PINDIS_TITLE.Tag = 288
  ' Titolo 02 del SUBMENU_XX : N.D.
  lblSUBMENU_XX_PINDIS_SUBTITLE.Text = INTERFACE_CaricaStringa(274) '" . . . . . . . . . . "
  lblSUBMENU_XX_PINDIS_SUBTITLE.Tag = 274
  ' Comando 01 per uscire senza salvare 
  lblSUBMENU_XX_PINDIS_CMD_01.Text = INTERFACE_CaricaStringa(26) '"INDIETRO"
  lblSUBMENU_XX_PINDIS_CMD_01.Tag = 26
  ' Comando 02 per salvare ed uscire 
  lblSUBMENU_XX_PINDIS_CMD_02.Text = INTERFACE_CaricaStringa(276) '"DISABLE"
  lblSUBMENU_XX_PINDIS_CMD_02.Tag = 276


  ' checkBox 01 del SUBMENU_XX : 
  grbSUBMENU_XX_PINDIS_CTRL_01.Text = INTERFACE_CaricaStringa(278) '"PASSWORD"
  grbSUBMENU_XX_PINDIS_CTRL_01.Tag = 278

  txtSUBMENU_XX_PINDIS_CTRL_01_01.Text = ""
  txtSUBMENU_XX_PINDIS_CTRL_01_02.Text = ""
  txtSUBMENU_XX_PINDIS_CTRL_01_03.Text = ""
  txtSUBMENU_XX_PINDIS_CTRL_01_04.Text = ""

  ' The slots are cleared with the boxes so no digit from an earlier attempt stays in the array.
  RCQ500W00_PIN_Disable_01_STR(0) = ""
  RCQ500W00_PIN_Disable_01_STR(1) = ""
  RCQ500W00_PIN_Disable_01_STR(2) = ""
  RCQ500W00_PIN_Disable_01_STR(3) = ""

  RCQ500W00_PIN_Disable_01_TXT(0) = txtSUBMENU_XX_PINDIS_CTRL_01_01
  RCQ500W00_PIN_Disable_01_TXT(1) = txtSUBMENU_XX_PINDIS_CTRL_01_02
  RCQ500W00_PIN_Disable_01_TXT(2) = txtSUBMENU_XX_PINDIS_CTRL_01_03
  RCQ500W00_PIN_Disable_01_TXT(3) = txtSUBMENU_XX_PINDIS_CTRL_01_04

  pictSUBMENU_XX_PINDIS_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

  ' Focus goes to the first box, so the PIN can be typed at once.
  txtSUBMENU_XX_PINDIS_CTRL_01_01.Focus()

  panelSUBMENU_XX_PINDIS.ResumeLayout()
End Sub
''' <summary>
''' The same digit filter and masking as on the enable panel. Because there is only one group, focus
''' goes to the DISABLE command label after the fourth digit.
''' </summary>
Private Sub txtSUBMENU_XX_PINDIS_CTRL_01_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINDIS_CTRL_01_04.KeyPress, txtSUBMENU_XX_PINDIS_CTRL_01_03.KeyPress, txtSUBMENU_XX_PINDIS_CTRL_01_02.KeyPress, txtSUBMENU_XX_PINDIS_CTRL_01_01.KeyPress
  Dim index As Integer = CType(sender, TextBox).Tag
  If ("0123456789" & Chr(8)).IndexOf(e.KeyChar) = -1 Then
    ' BLOCCA OGNI CARATTERE CHE NON RIENTRA NEL NUMERICO + Backspace
    e.Handled = True
  Else
    If CStr(e.KeyChar) = Chr(8) Then
      ' TOGLI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Disable_01_STR(index) = ""
    Else
      ' AGGIUNGI AL VETTORETTO IN QUELLA POSIZIONE
      RCQ500W00_PIN_Disable_01_STR(index) = CStr(e.KeyChar)
      e.KeyChar = CStr("*")
      If index < 3 Then
        RCQ500W00_PIN_Disable_01_TXT(index + 1).Focus()
      Else
        lblSUBMENU_XX_PINDIS_CMD_02.Focus()
      End If
    End If
  End If
End Sub
''' <summary>
''' As on the enable panel, the existing "*" is selected when a box gets focus so the next digit
''' replaces it.
''' </summary>
Private Sub txtSUBMENU_XX_PINDIS_CTRL_01_xx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSUBMENU_XX_PINDIS_CTRL_01_04.GotFocus, txtSUBMENU_XX_PINDIS_CTRL_01_03.GotFocus, txtSUBMENU_XX_PINDIS_CTRL_01_02.GotFocus, txtSUBMENU_XX_PINDIS_CTRL_01_01.GotFocus
  Dim TB As TextBox = CType(sender, TextBox)
  If TB.Text.Length > 0 Then
    TB.SelectAll()
  End If
End Sub
''' <summary>
''' Shows the stored digits in the disable boxes and switches the picture to the closed-eye image
''' while it is pressed.
''' </summary>
Private Sub pictSUBMENU_XX_PINDIS_CTRL_01_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINDIS_CTRL_01.MouseDown
  pictSUBMENU_XX_PINDIS_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO

  txtSUBMENU_XX_PINDIS_CTRL_01_01.Text = RCQ500W00_PIN_Disable_01_STR(0)
  txtSUBMENU_XX_PINDIS_CTRL_01_02.Text = RCQ500W00_PIN_Disable_01_STR(1)
  txtSUBMENU_XX_PINDIS_CTRL_01_03.Text = RCQ500W00_PIN_Disable_01_STR(2)
  txtSUBMENU_XX_PINDIS_CTRL_01_04.Text = RCQ500W00_PIN_Disable_01_STR(3)
End Sub

#End Region

End Class
