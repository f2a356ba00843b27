' Drives a panel of eight day labels and eight chained scroll bars. Clicking a day label needs a
' row selected in listSUBMENU_05_02_SECT_01; it marks that label in orange with white text, greys
' the rest, and reloads the panel for the first selected row and that day number. The highlighted
' state of DAY_08, read back as its ForeColor being White, is the shared mode flag: when it is
' set, each bar value counts days from 1 January of My_Year, and otherwise it counts minutes of
' the day. Each bar's ValueChanged handler clamps its value strictly between its neighbours, then
' writes the text and Tag of its matching TMR label. INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03
' runs only when a scroll ends.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Text.Encoding
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Partial Public Class vbPrincipale
    Inherits Form

#Region "SUBMENU_05_02_SECT_03"
    ''' <summary>
    ''' With no row selected the click does nothing, which also keeps SelectedIndices(0) below from
    ''' indexing an empty collection.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_03.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            ' Orange with white text marks the chosen day. The handlers below test only DAY_08's
            ' ForeColor, so for this label the colors matter only for display.
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
            ' False, as in every day handler except DAY_08, which passes True; it is called before
            ' the reload.
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
            ' Only the first selected index is used even when the list allows multiple selection;
            ' the MultiSelect flag is passed on separately.
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            ' The second argument is the day number of the clicked label, 3 here.
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 3, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as DAY_03 with day number 4: require a selection, highlight this label, grey the
    ''' other seven, set up events with False, then reload.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_04.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
            ' DAY_08 has just been greyed, so from here the scroll bar handlers use the minute
            ' scale.
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 4, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the other day handlers only in which label is highlighted and in the day number
    ''' 5, so a change to the coloring must be repeated in each day handler.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_05.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 5, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' Day number 6; the colors are set before the two calls, so any ValueChanged raised during
    ''' them already sees the new mode.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_06_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_06.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 6, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' Day number 7, the last of the labels that keep the minute scale.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_07_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_07.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 7, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' Highlighting DAY_08 turns its ForeColor White, which switches every bar handler below to the
    ''' day-of-year scale. Clicking any other day greys it and restores minutes.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_DAY_08_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_08.Click
        If (Me.listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
            Me.lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.FromArgb(238, 118, 22)
            Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White
            ' True only from this label.
            Call INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(True)
            Dim My_Index As Integer = Me.listSUBMENU_05_02_SECT_01.SelectedIndices(0)
            ' Day number 8 is passed with the same first selected row.
            Call INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(My_Index, 8, Me.listSUBMENU_05_02_SECT_01.MultiSelect)
        End If
    End Sub

    ''' <summary>
    ''' One handler shared by all eight bars.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_XX_Scroll(sender As Object, e As ScrollEventArgs) Handles _
    hsbSUBMENU_05_02_SECT_03_01.Scroll, _
    hsbSUBMENU_05_02_SECT_03_02.Scroll, _
    hsbSUBMENU_05_02_SECT_03_03.Scroll, _
    hsbSUBMENU_05_02_SECT_03_04.Scroll, _
    hsbSUBMENU_05_02_SECT_03_05.Scroll, _
    hsbSUBMENU_05_02_SECT_03_06.Scroll, _
    hsbSUBMENU_05_02_SECT_03_07.Scroll, _
    hsbSUBMENU_05_02_SECT_03_08.Scroll
        ' Only EndScroll triggers the refresh. Dragging a thumb updates the TMR labels through
        ' ValueChanged at every step, but the refresh runs once, on release. Values set from code
        ' raise no Scroll event, so they never reach this call.
        If (e.Type = ScrollEventType.EndScroll) Then
            '29/09/2012 
            Call INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' First bar of the chain: its lower bound is fixed at 0, and its upper bound is one below bar
    ''' 02 when that bar is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_01_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_01.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_01.Value
        Dim mmm_02 As Integer = 0
        ' 1439 is the last minute of the day, 23:59, the default cap on the minute scale.
        Dim mmm_03 As Integer = 1439

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            ' On the day scale the cap is the zero-based index of 31 December: 365 when My_Year is
            ' a leap year, 364 otherwise, so value 0 maps to 1 January.
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_02.Enabled = True) Then
            ' An enabled next bar replaces the minute or year cap and keeps this value strictly
            ' below it; a disabled next bar is ignored.
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_02.Value - 1
        End If

        ' Clamping applies only while this bar is enabled; a disabled bar keeps whatever value it
        ' was given.
        If (Me.hsbSUBMENU_05_02_SECT_03_01.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            ' The upper check runs after the lower one, so when the neighbours leave no room the
            ' upper bound wins.
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' A changed value raises ValueChanged again. That nested call finds the value already in
        ' range and writes the same value, which raises nothing, so it stops after one level. The
        ' clamped value must also lie within the bar's Minimum and Maximum, or the Value setter
        ' throws.
        Me.hsbSUBMENU_05_02_SECT_03_01.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            ' DateAdd by DayOfYear adds whole days. For example, value 40 gives 1 January plus 40
            ' days, which is 10 February in any year.
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' The month name is string 150 plus the month from INTERFACE_CaricaStringa, so 10
            ' February shows as "10 " followed by string 152. Option Strict Off lets the string
            ' "0" serve as the Char pad.
            Me.lblSUBMENU_05_02_SECT_03_TMR_01.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            ' Tag holds the month on the day scale and 0 on the minute scale, so a reader of Tag
            ' can tell the two apart.
            Me.lblSUBMENU_05_02_SECT_03_TMR_01.Tag = miaData.Month
        Else
            ' Integer division and Mod split the minutes into hours and minutes: 605 gives 10 and
            ' 5, shown as "10 : 05"; 1439 shows as "23 : 59".
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_01.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_01.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Middle link of the chain: the lower bound is one above bar 01, and the upper bound is one
    ''' below bar 03 when bar 03 is enabled, otherwise the scale cap.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_02_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_02.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_02.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        ' Bar 01's value is read whether or not bar 01 is enabled. For example, bar 01 at 480 and
        ' an enabled bar 03 at 600 confine this bar to 481 to 599.
        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_01.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_03.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_03.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_02.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            ' If bar 01 and bar 03 sit at 480 and 481, the lower bound 481 is overridden by the
            ' upper bound 480, so this bar ends level with bar 01.
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' Only this bar is corrected; bars 01 and 03 are not re-clamped when it moves.
        Me.hsbSUBMENU_05_02_SECT_03_02.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            ' Same day-scale formatting as bar 01, written to TMR_02.
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            Me.lblSUBMENU_05_02_SECT_03_TMR_02.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_02.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            ' Minute-scale text for bar 02, for example 481 shows as "08 : 01".
            Me.lblSUBMENU_05_02_SECT_03_TMR_02.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_02.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Bounded by bar 02 below and by bar 04 above when bar 04 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_03_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_03.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_03.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        ' Strictly greater than bar 02, so two enabled bars never share a value unless the
        ' upper-bound override above applies.
        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_02.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        ' Only the enabled state of the next bar decides whether it caps this one.
        If (Me.hsbSUBMENU_05_02_SECT_03_04.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_04.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_03.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' The write-back can re-enter this handler once, as described for bar 01.
        Me.hsbSUBMENU_05_02_SECT_03_03.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' TMR_03 gets the day and month text, and its Tag the month number.
            Me.lblSUBMENU_05_02_SECT_03_TMR_03.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_03.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_03.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_03.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Bounded by bar 03 below and by bar 05 above when bar 05 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_04_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_04.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_04.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_03.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        ' When bar 05 is disabled, the cap falls back to 1439 minutes or to the last day of
        ' My_Year.
        If (Me.hsbSUBMENU_05_02_SECT_03_05.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_05.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_04.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' Setting Value here never touches bar 03 or bar 05.
        Me.hsbSUBMENU_05_02_SECT_03_04.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' Output goes to TMR_04; the scale follows DAY_08's ForeColor at the moment this
            ' handler runs.
            Me.lblSUBMENU_05_02_SECT_03_TMR_04.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_04.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_04.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_04.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Bounded by bar 04 below and by bar 06 above when bar 06 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_05_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_05.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_05.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        ' As with each bar after the first, the lower bound tracks the previous bar's current
        ' value plus one.
        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_04.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_06.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_06.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_05.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' Writing the clamped value back can re-raise this handler once.
        Me.hsbSUBMENU_05_02_SECT_03_05.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' Day-scale label for bar 05; Tag receives the month, from 1 to 12.
            Me.lblSUBMENU_05_02_SECT_03_TMR_05.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_05.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_05.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_05.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Bounded by bar 05 below and by bar 07 above when bar 07 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_06_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_06.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_06.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_05.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        ' Bar 07's enabled state alone decides whether it limits this bar.
        If (Me.hsbSUBMENU_05_02_SECT_03_07.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_07.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_06.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' Only bar 06 itself is corrected here.
        Me.hsbSUBMENU_05_02_SECT_03_06.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' TMR_06 shows the day and month name on the day scale.
            Me.lblSUBMENU_05_02_SECT_03_TMR_06.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_06.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_06.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_06.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Bounded by bar 06 below and by bar 08 above when bar 08 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_07_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_07.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_07.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_06.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        ' The only handler whose upper neighbour is the last bar of the chain.
        If (Me.hsbSUBMENU_05_02_SECT_03_08.Enabled = True) Then
            mmm_03 = Me.hsbSUBMENU_05_02_SECT_03_08.Value - 1
        End If

        If (Me.hsbSUBMENU_05_02_SECT_03_07.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' The clamped value is written back to bar 07.
        Me.hsbSUBMENU_05_02_SECT_03_07.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' Output for TMR_07 follows the same rules as the other bars.
            Me.lblSUBMENU_05_02_SECT_03_TMR_07.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_07.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_07.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_07.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Last bar of the chain: it has no next bar, so its cap is always 1439 or the last day of
    ''' My_Year.
    ''' </summary>
    Private Sub hsbSUBMENU_05_02_SECT_03_08_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_02_SECT_03_08.ValueChanged
        Dim mmm_01 As Integer = Me.hsbSUBMENU_05_02_SECT_03_08.Value
        Dim mmm_02 As Integer = 0
        Dim mmm_03 As Integer = 1439

        mmm_02 = Me.hsbSUBMENU_05_02_SECT_03_07.Value + 1

        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            ' In a leap year the cap is 365, which DateAdd below turns into 31 December.
            mmm_03 = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If

        ' No next-bar check precedes this block, unlike the other seven handlers.
        If (Me.hsbSUBMENU_05_02_SECT_03_08.Enabled = True) Then
            If (mmm_01 < mmm_02) Then
                mmm_01 = mmm_02
            End If
            If (mmm_01 > mmm_03) Then
                mmm_01 = mmm_03
            End If
        End If

        ' Written back like the others, with at most one nested ValueChanged.
        Me.hsbSUBMENU_05_02_SECT_03_08.Value = mmm_01

        '28/09/2012 
        If (Me.lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then
            Dim miaData As Date = DateAdd(DateInterval.DayOfYear, mmm_01, New Date(My_Year, 1, 1))

            ' TMR_08 gets the day and month text; its Tag holds the month.
            Me.lblSUBMENU_05_02_SECT_03_TMR_08.Text = miaData.Day.ToString().PadLeft(2, "0") & " " & INTERFACE_CaricaStringa(150 + miaData.Month) '30/09/2012 
            Me.lblSUBMENU_05_02_SECT_03_TMR_08.Tag = miaData.Month
        Else
            Dim mmmO1 As Integer = (mmm_01 \ 60)
            Dim mmmO2 As Integer = (mmm_01 Mod 60)

            Me.lblSUBMENU_05_02_SECT_03_TMR_08.Text = mmmO1.ToString().PadLeft(2, "0") & " : " & mmmO2.ToString().PadLeft(2, "0")
            Me.lblSUBMENU_05_02_SECT_03_TMR_08.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' The hand cursor appears only when the label reads "+" or "-"; any other text, including an
    ''' empty one, gets the default cursor.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_01_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_01.MouseEnter
        If (Me.lblSUBMENU_05_02_SECT_03_CMD_01.Text = "+" OrElse Me.lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-") Then
            Me.lblSUBMENU_05_02_SECT_03_CMD_01.Cursor = Cursors.Hand
        Else
            Me.lblSUBMENU_05_02_SECT_03_CMD_01.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same rule for CMD_02, checked on each mouse entry so that a text change made in between is
    ''' picked up.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_02_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_02.MouseEnter
        If (Me.lblSUBMENU_05_02_SECT_03_CMD_02.Text = "+" OrElse Me.lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-") Then
            Me.lblSUBMENU_05_02_SECT_03_CMD_02.Cursor = Cursors.Hand
        Else
            Me.lblSUBMENU_05_02_SECT_03_CMD_02.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same rule for CMD_03.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_03_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_03.MouseEnter
        If (Me.lblSUBMENU_05_02_SECT_03_CMD_03.Text = "+" OrElse Me.lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-") Then
            Me.lblSUBMENU_05_02_SECT_03_CMD_03.Cursor = Cursors.Hand
        Else
            Me.lblSUBMENU_05_02_SECT_03_CMD_03.Cursor = Cursors.Default
        End If
    End Sub
#End Region

End Class
