' Relabels the main form's menus, submenus, section titles, command captions, grb captions, cmb
' item lists and PIN panels in the language selected by STRING_Lingua_CONFIG. Most captions come
' from STRING_Map_SISTEMA, indexed first by that language value and then by the control's own Tag,
' with the first 21 characters of the found entry dropped. The cmb entries are filled through
' INTERFACE_CaricaStringa with fixed numbers, chosen by each box's item count and, for one group,
' by the Tags of two command labels. Timer labels keep the first three characters of their current
' text and take the rest from the entry 150 rows past their Tag. Nothing is cached, so each run
' rebuilds the captions from the table alone.
Partial Public Class vbPrincipale
    Inherits Form

#Region "INTERFACE COMANDI"

    ''' <summary>
    ''' Sets each control by name in the order of the form's menu tree, with no loop or lookup list.
    ''' A new control therefore needs its own line here, and a control not named keeps the text it
    ''' already had. STRING_Lingua_CONFIG is read afresh on every line, so a change to it reaches
    ''' the screen only when this method runs. Nothing here catches exceptions: the first failing
    ''' lookup or string operation stops the remaining lines, leaving earlier controls in the new
    ''' language and later ones as they were.
    ''' </summary>
    Private Sub INTERFACE_Aggiorna_Stringhe()

        ' "INFO" - LABEL ##########################################################################

        lblINFO_Status.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblINFO_Status.Tag).Remove(0, 21)
        ' Runs right after the status caption and before any menu caption, while
        ' STRING_Lingua_CONFIG holds the same value the labels use. Because no exception is
        ' caught, a failure inside this call would leave every menu and submenu caption below in
        ' its previous language.
        INTERFACE_Aggiornamento_TOOLTIP()

        ' LBL - MENU ##############################################################################
        ' LBL - MENU ##############################################################################

        lblMENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_01.Tag).Remove(0, 21)
        ' Like the line above, this caption is the row at the control's Tag in the active
        ' language's table, minus its first 21 characters. For a 30-character row the label shows
        ' the last 9 characters. A row shorter than 21 characters makes String.Remove throw
        ' ArgumentOutOfRangeException, so each row a Tag points at must be at least that long.
        ' Remove returns a new string, so the table itself is not altered and the method can run
        ' any number of times.
        lblMENU_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_02.Tag).Remove(0, 21)
        lblMENU_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_03.Tag).Remove(0, 21)
        lblMENU_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_04.Tag).Remove(0, 21)
        lblMENU_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_05.Tag).Remove(0, 21)
        ' The six top-level menu captions do not depend on one another: swapping two of these
        ' lines changes nothing on screen, and two controls whose Tags hold the same value would
        ' show the same text.
        lblMENU_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblMENU_06.Tag).Remove(0, 21)

        ' LBL - SUBMENU ###########################################################################
        ' LBL - SUBMENU ###########################################################################

        lblSUBMENU_00.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_00.Tag).Remove(0, 21)
        ' lblSUBMENU_00, lblSUBMENU_EXP and lblSUBMENU_IMP sit outside the numbered submenus but
        ' use the same Tag lookup, so a table for a new language needs valid rows at their Tags as
        ' well. Otherwise the lookup fails here, before any numbered submenu is relabelled.
        lblSUBMENU_EXP.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_EXP.Tag).Remove(0, 21)
        lblSUBMENU_IMP.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_IMP.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 ########################################################################

        lblSUBMENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> MENU 01 #############################################################
        ' LBL - SUBMENU 01 -> MENU 01 #############################################################

        lblSUBMENU_01_MENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_MENU_01.Tag).Remove(0, 21)

        ' The row comes only from the Tag and never from the numeric suffix in a control's name.
        ' The 01 to 04 ordering of these MENU names therefore says nothing about which table rows
        ' they read, and renaming a control does not change its text.
        lblSUBMENU_01_MENU_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_MENU_02.Tag).Remove(0, 21)

        lblSUBMENU_01_MENU_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_MENU_03.Tag).Remove(0, 21)

        lblSUBMENU_01_MENU_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_MENU_04.Tag).Remove(0, 21)

        ' Command captions use the same rule as menu captions. Their text after the trim is shown
        ' as it stands, with nothing appended or padded.
        lblSUBMENU_01_COMANDI_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_COMANDI_01.Tag).Remove(0, 21)

        lblSUBMENU_01_COMANDI_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_COMANDI_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 01 ##########################################################
        ' LBL - SUBMENU 01 -> SEZIONE 01 ##########################################################

        lblSUBMENU_01_01_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_01.Tag).Remove(0, 21)

        ' The first four section captions of this section are single lines without companion
        ' labels, unlike the SECT_05 group below, where each title comes with an _INF label.
        lblSUBMENU_01_01_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_02.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_03.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_04.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 01 -> Default -> 05 ###########################################

        lblSUBMENU_01_01_SECT_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05.Tag).Remove(0, 21)

        ' Each numbered entry from 05_01 to 05_08 is a pair, a title and its _INF label, eight
        ' pairs in all. Each half of a pair reads its own Tag, and giving the two halves different
        ' Tags is what lets them show two different strings.
        lblSUBMENU_01_01_SECT_05_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_01.Tag).Remove(0, 21)
        ' An _INF label reads its own Tag, not its title's Tag plus an offset. The timer labels
        ' further down are the only place in this method where a Tag is shifted before the lookup.
        lblSUBMENU_01_01_SECT_05_01_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_01_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_02.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_02_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_02_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_03.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_03_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_03_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_04.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_04_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_04_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_05.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_05_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_05_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_06.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_06_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_06_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_07.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_07.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_07_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_07_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_05_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_08.Tag).Remove(0, 21)
        lblSUBMENU_01_01_SECT_05_08_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_05_08_INF.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 01 -> Default -> 06 ###########################################

        lblSUBMENU_01_01_SECT_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_06.Tag).Remove(0, 21)

        ' Group 06 has one _INF label for the whole group instead of one per entry, and three
        ' entry captions follow it.
        lblSUBMENU_01_01_SECT_06_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_06_INF.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_06_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_06_01.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_06_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_06_02.Tag).Remove(0, 21)

        lblSUBMENU_01_01_SECT_06_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_01_SECT_06_03.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 02 ##########################################################
        ' LBL - SUBMENU 01 -> SEZIONE 02 ##########################################################

        lblSUBMENU_01_02_PROT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_01.Tag).Remove(0, 21)
        ' Section 02 holds fifteen numbered captions, PROT_01 to PROT_15, each followed by its
        ' _CMD label, making thirty lookups in a row. An out-of-range Tag on any one of them stops
        ' the method before section 03 and everything after it is relabelled.
        lblSUBMENU_01_02_PROT_01_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_01_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_02.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_02_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_02_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_03.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_03_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_03_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_04.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_04_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_04_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_05.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_05_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_05_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_06.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_06_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_06_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_07.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_07.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_07_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_07_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_08.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_08_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_08_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_09.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_09.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_09_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_09_CMD.Tag).Remove(0, 21)

        ' PROT_10 to PROT_15 carry two-digit suffixes, but only the Tag selects the row.
        ' Renumbering or renaming one of these controls cannot change its text unless its Tag
        ' changes too.
        lblSUBMENU_01_02_PROT_10.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_10.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_10_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_10_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_11.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_11.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_11_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_11_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_12.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_12.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_12_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_12_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_13.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_13.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_13_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_13_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_14.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_14.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_14_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_14_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_02_PROT_15.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_15.Tag).Remove(0, 21)
        lblSUBMENU_01_02_PROT_15_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_02_PROT_15_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 03 ##########################################################
        ' LBL - SUBMENU 01 -> SEZIONE 03 ##########################################################

        lblSUBMENU_01_03_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_01.Tag).Remove(0, 21)
        ' Section 03 repeats a triad six times, from SECT_01 to SECT_06: a title, a _01 line and a
        ' _CMD label, each resolved through its own Tag.
        lblSUBMENU_01_03_SECT_01_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_01_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_01_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_01_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_03_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_02.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_02_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_02_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_03_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_03.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_03_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_03_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_03_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_03_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_03_SECT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_04.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_04_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_04_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_04_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_04_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_03_SECT_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_05.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_05_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_05_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_05_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_05_CMD.Tag).Remove(0, 21)

        lblSUBMENU_01_03_SECT_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_06.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_06_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_06_01.Tag).Remove(0, 21)
        lblSUBMENU_01_03_SECT_06_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_03_SECT_06_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 01 -> SEZIONE 04 ##########################################################
        ' LBL - SUBMENU 01 -> SEZIONE 04 ##########################################################

        lblSUBMENU_01_04_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_01.Tag).Remove(0, 21)
        ' Group sizes in section 04 differ: three lines under SECT_01, two under SECT_02, four
        ' under SECT_03 and two under SECT_04. When adding a line, copy the shape of the group it
        ' joins rather than a fixed pattern.
        lblSUBMENU_01_04_SECT_01_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_01_01.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_01_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_01_02.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_01_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_01_03.Tag).Remove(0, 21)

        lblSUBMENU_01_04_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_02.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_02_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_02_02.Tag).Remove(0, 21)

        lblSUBMENU_01_04_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_03.Tag).Remove(0, 21)
        ' Within a group, the title line and its children are looked up independently. A child
        ' does not take its title's row or language entry, so each needs a valid Tag of its own.
        lblSUBMENU_01_04_SECT_03_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_03_01.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_03_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_03_02.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_03_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_03_03.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_03_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_03_04.Tag).Remove(0, 21)

        lblSUBMENU_01_04_SECT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_04.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_04_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_04_01.Tag).Remove(0, 21)
        lblSUBMENU_01_04_SECT_04_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_01_04_SECT_04_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 02 ########################################################################
        ' LBL - SUBMENU 02 ########################################################################

        lblSUBMENU_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 02 -> COMANDI #############################################################
        ' LBL - SUBMENU 02 -> COMANDI #############################################################

        lblSUBMENU_02_COMANDI_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_COMANDI_01.Tag).Remove(0, 21)

        ' Submenu 02 has five COMANDI captions, against submenu 01's two. Like every caption here,
        ' they are refreshed whether or not their submenu is on screen, because the method checks
        ' no visibility before writing Text.
        lblSUBMENU_02_COMANDI_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_COMANDI_02.Tag).Remove(0, 21)

        lblSUBMENU_02_COMANDI_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_COMANDI_03.Tag).Remove(0, 21)

        lblSUBMENU_02_COMANDI_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_COMANDI_04.Tag).Remove(0, 21)

        lblSUBMENU_02_COMANDI_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_COMANDI_05.Tag).Remove(0, 21)

        ' LBL - SUBMENU 02 -> MENU 01 -> SEZIONE 01 ##############################################
        ' LBL - SUBMENU 02 -> MENU 01 -> SEZIONE 01 ##############################################

        grbSUBMENU_02_01_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_02_01_SECT_01.Tag).Remove(0, 21)
        ' grbSUBMENU_02_01_SECT_01 is a grb control rather than a lbl one, but its Text is filled
        ' with the same lookup. The labels set under it are numbered 02, 03, 08 and 09, and only
        ' those four are written here.
        lblSUBMENU_02_01_SECT_01_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_01_02.Tag).Remove(0, 21)
        lblSUBMENU_02_01_SECT_01_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_01_03.Tag).Remove(0, 21)
        lblSUBMENU_02_01_SECT_01_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_01_08.Tag).Remove(0, 21)
        lblSUBMENU_02_01_SECT_01_09.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_01_09.Tag).Remove(0, 21)

        grbSUBMENU_02_01_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_02_01_SECT_02.Tag).Remove(0, 21)
        ' The second grb of this section is followed by three labels, 01 to 03, read in the same
        ' way as the first group's labels.
        lblSUBMENU_02_01_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_02_01_SECT_02_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_02_02.Tag).Remove(0, 21)
        lblSUBMENU_02_01_SECT_02_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_02_01_SECT_02_03.Tag).Remove(0, 21)

        ' LBL - SUBMENU 03 ########################################################################
        ' LBL - SUBMENU 03 ########################################################################

        lblSUBMENU_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03.Tag).Remove(0, 21)

        ' LBL - SUBMENU 03 -> MENU 01 #############################################################
        ' LBL - SUBMENU 03 -> MENU 01 #############################################################

        lblSUBMENU_03_MENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_MENU_01.Tag).Remove(0, 21)

        ' Submenu 03 has one MENU caption and five COMANDI captions. Each control named in this
        ' method must exist on the form, since a name with no matching member would not compile.
        lblSUBMENU_03_COMANDI_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_COMANDI_01.Tag).Remove(0, 21)

        lblSUBMENU_03_COMANDI_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_COMANDI_02.Tag).Remove(0, 21)

        lblSUBMENU_03_COMANDI_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_COMANDI_03.Tag).Remove(0, 21)

        lblSUBMENU_03_COMANDI_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_COMANDI_04.Tag).Remove(0, 21)

        lblSUBMENU_03_COMANDI_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_COMANDI_05.Tag).Remove(0, 21)

        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 01 ###############################################

        grbSUBMENU_03_01_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_03_01_SECT_01.Tag).Remove(0, 21)

        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 02 ###############################################

        grbSUBMENU_03_01_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_03_01_SECT_02.Tag).Remove(0, 21)
        ' This block uses the same suffix set as submenu 02's first section (02, 03, 08, 09). Each
        ' label still reads its own Tag, so the two sets may show different text.
        lblSUBMENU_03_01_SECT_02_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_02_02.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_02_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_02_03.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_02_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_02_08.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_02_09.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_02_09.Tag).Remove(0, 21)

        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 03 -> MENU 01 -> SEZIONE 03 ###############################################

        grbSUBMENU_03_01_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_03_01_SECT_03.Tag).Remove(0, 21)
        ' Section 03 sets four labels after its grb caption, while grbSUBMENU_03_01_SECT_01 above
        ' is set alone, with no labels under it in this method.
        lblSUBMENU_03_01_SECT_03_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_03_01.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_03_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_03_02.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_03_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_03_03.Tag).Remove(0, 21)
        lblSUBMENU_03_01_SECT_03_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_03_01_SECT_03_04.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 ########################################################################
        ' LBL - SUBMENU 04 ########################################################################

        lblSUBMENU_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 01 #############################################################
        ' LBL - SUBMENU 04 -> MENU 01 #############################################################

        lblSUBMENU_04_MENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_MENU_01.Tag).Remove(0, 21)

        ' Submenu 04's two MENU captions and two COMANDI captions are set before either menu's
        ' sections. These tab and command captions therefore change even if a section lookup
        ' further down fails.
        lblSUBMENU_04_MENU_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_MENU_02.Tag).Remove(0, 21)

        lblSUBMENU_04_COMANDI_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_COMANDI_01.Tag).Remove(0, 21)

        lblSUBMENU_04_COMANDI_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_COMANDI_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 01 ###############################################

        grbSUBMENU_04_01_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_04_01_SECT_01.Tag).Remove(0, 21)
        ' The first grb of submenu 04's menu 01 heads three labels, 01 to 03.
        lblSUBMENU_04_01_SECT_01_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_01_01.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_01_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_01_02.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_01_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_01_03.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 02 ###############################################

        grbSUBMENU_04_01_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_04_01_SECT_02.Tag).Remove(0, 21)
        ' Section 02 has four plain labels and then two command labels, _CMD_01 and _CMD_02,
        ' rather than the single _CMD used by the triads elsewhere.
        lblSUBMENU_04_01_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_02_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_02.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_02_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_03.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_02_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_04.Tag).Remove(0, 21)

        lblSUBMENU_04_01_SECT_02_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_CMD_01.Tag).Remove(0, 21)
        lblSUBMENU_04_01_SECT_02_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_01_SECT_02_CMD_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 03 ###############################################

        grbSUBMENU_04_01_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_04_01_SECT_03.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 04 ###############################################
        ' LBL - SUBMENU 04 -> MENU 01 -> SEZIONE 04 ###############################################

        grbSUBMENU_04_01_SECT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_04_01_SECT_04.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 01 ###############################################

        lblSUBMENU_04_02_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_01.Tag).Remove(0, 21)
        ' Menu 02 of submenu 04 returns to the title, _01 and _CMD triad seen in submenu 01's
        ' section 03, repeated for its first two sections.
        lblSUBMENU_04_02_SECT_01_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_01_01.Tag).Remove(0, 21)
        lblSUBMENU_04_02_SECT_01_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_01_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 02 ###############################################

        lblSUBMENU_04_02_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_02.Tag).Remove(0, 21)
        lblSUBMENU_04_02_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_04_02_SECT_02_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_02_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 04 -> MENU 02 -> SEZIONE 03 ###############################################

        lblSUBMENU_04_02_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_03.Tag).Remove(0, 21)
        ' Section 03 breaks that triad, with two numbered labels and no _CMD label.
        lblSUBMENU_04_02_SECT_03_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_03_01.Tag).Remove(0, 21)
        lblSUBMENU_04_02_SECT_03_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_04_02_SECT_03_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 ########################################################################
        ' LBL - SUBMENU 05 ########################################################################

        lblSUBMENU_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 #############################################################
        ' LBL - SUBMENU 05 -> MENU 01 #############################################################

        lblSUBMENU_05_MENU_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_MENU_01.Tag).Remove(0, 21)
        ' Submenu 05's three MENU captions and five COMANDI captions come before any of its
        ' sections. A failure in a section lookup below therefore still leaves these in the new
        ' language.
        lblSUBMENU_05_MENU_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_MENU_02.Tag).Remove(0, 21)
        lblSUBMENU_05_MENU_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_MENU_03.Tag).Remove(0, 21)

        lblSUBMENU_05_COMANDI_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_COMANDI_01.Tag).Remove(0, 21)
        lblSUBMENU_05_COMANDI_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_COMANDI_02.Tag).Remove(0, 21)
        lblSUBMENU_05_COMANDI_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_COMANDI_03.Tag).Remove(0, 21)
        lblSUBMENU_05_COMANDI_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_COMANDI_04.Tag).Remove(0, 21)
        lblSUBMENU_05_COMANDI_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_COMANDI_05.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 01 ###############################################

        lblSUBMENU_05_01_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_01.Tag).Remove(0, 21)
        ' Each of the five sections of submenu 05's menu 01 sets a title, an _INF line and a _CMD
        ' label. The _CMD labels of sections 04 and 05 also have their Tags read later to choose
        ' cmb entries, but only their Text changes here.
        lblSUBMENU_05_01_SECT_01_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_01_INF.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_01_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_01_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 02 ###############################################

        lblSUBMENU_05_01_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_02.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_02_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_02_INF.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_02_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_02_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 03 ###############################################

        lblSUBMENU_05_01_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_03.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_03_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_03_INF.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_03_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_03_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 04 ###############################################
        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 04 ###############################################

        lblSUBMENU_05_01_SECT_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_04.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_04_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_04_INF.Tag).Remove(0, 21)
        ' This label's Tag does double duty: it indexes the caption here, and further down it is
        ' compared with &H2E to pick the entries of menu 03's section-03 cmb controls. Changing
        ' this Tag therefore changes more than this one caption.
        lblSUBMENU_05_01_SECT_04_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_04_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 05 ###############################################
        ' LBL - SUBMENU 05 -> MENU 01 -> SEZIONE 05 ###############################################

        lblSUBMENU_05_01_SECT_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_05.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_05_INF.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_05_INF.Tag).Remove(0, 21)
        lblSUBMENU_05_01_SECT_05_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_01_SECT_05_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 01 ###############################################

        grbSUBMENU_05_02_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_02_SECT_01.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 02 ###############################################

        grbSUBMENU_05_02_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_02_SECT_02.Tag).Remove(0, 21)
        ' Section 02 of menu 02 sets four labels, 01 to 04, under its grb caption. Section 01 just
        ' above sets only its grb caption.
        lblSUBMENU_05_02_SECT_02_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_02_01.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_02_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_02_02.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_02_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_02_03.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_02_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_02_04.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 05 -> MENU 02 -> SEZIONE 03 ###############################################

        grbSUBMENU_05_02_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_02_SECT_03.Tag).Remove(0, 21)

        ' The eight DAY labels, the eight cmb controls and the eight timer labels of this section
        ' share the 01 to 08 numbering. Each number is handled in three separate places of this
        ' method, so adding a ninth means adding a DAY line, a cmb block and a timer block.
        lblSUBMENU_05_02_SECT_03_DAY_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_01.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_02.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_03.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_04.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_05.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_06.Tag).Remove(0, 21)
        lblSUBMENU_05_02_SECT_03_DAY_07.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_07.Tag).Remove(0, 21)
        ' This eighth DAY label is the last caption of the section read through STRING_Map_SISTEMA
        ' by Tag. The cmb entries below instead come from INTERFACE_CaricaStringa with literal
        ' numbers, which no Tag affects.
        lblSUBMENU_05_02_SECT_03_DAY_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_02_SECT_03_DAY_08.Tag).Remove(0, 21)

        ' The item count picks the wording. A box holding exactly two entries gets the strings
        ' numbered 128 and 129 from INTERFACE_CaricaStringa, and any other count gets 147, 148 and
        ' 149. For example, a two-item box ends with items 0 and 1 replaced by results 128 and
        ' 129, while a three-item box ends with items 0 to 2 replaced by 147 to 149. Only the
        ' count is tested, not the current content, so a box may hold either set before the call.
        If (cmbSUBMENU_05_02_SECT_03_01.Items.Count = 2) Then

            ' Entries are replaced in place through Items.Item rather than cleared and re-added.
            ' The count stays the same, so the next run takes the same branch for this box.
            cmbSUBMENU_05_02_SECT_03_01.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_01.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            ' This branch writes indices 0 to 2, so it relies on the box holding at least three
            ' entries. A box with zero or one entry also lands here, and the write to a missing
            ' index fails. Entries past index 2, if any, keep their old text.
            cmbSUBMENU_05_02_SECT_03_01.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_01.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_01.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        ' Each of the eight boxes is tested on its own. Boxes of this section can hold different
        ' counts and end up with different sets of strings in the same run.
        If (cmbSUBMENU_05_02_SECT_03_02.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_02.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_02.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_02.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_02.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_02.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_02_SECT_03_03.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_03.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_03.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_03.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_03.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_03.Items.Item(2) = INTERFACE_CaricaStringa(149)


        End If

        If (cmbSUBMENU_05_02_SECT_03_04.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_04.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_04.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_04.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_04.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_04.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_02_SECT_03_05.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_05.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_05.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_05.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_05.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_05.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_02_SECT_03_06.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_06.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_06.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_06.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_06.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_06.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_02_SECT_03_07.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_07.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_07.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_07.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_07.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_07.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_02_SECT_03_08.Items.Count = 2) Then

            cmbSUBMENU_05_02_SECT_03_08.Items.Item(0) = INTERFACE_CaricaStringa(128)
            cmbSUBMENU_05_02_SECT_03_08.Items.Item(1) = INTERFACE_CaricaStringa(129)

        Else

            cmbSUBMENU_05_02_SECT_03_08.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_02_SECT_03_08.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_02_SECT_03_08.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        ' A timer label is refreshed only when its Tag converts to a number above zero. CInt of a
        ' Tag that is Nothing yields 0, so such a label is skipped, while a Tag that cannot be
        ' converted, such as a non-numeric string, throws InvalidCastException and stops the
        ' method here.
        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_01.Tag) > 0) Then

            ' The new text is the first three characters of the label's current text, followed by
            ' the trimmed table row at Tag + 150. With Tag 4 the row is 154: if the label showed
            ' ABCxyz and row 154 trimmed is Qrs, it becomes ABCQrs. Running again keeps ABC and
            ' rereads row 154, so the text never grows. Substring(0, 3) needs at least three
            ' characters of current text, otherwise it throws ArgumentOutOfRangeException.
            lblSUBMENU_05_02_SECT_03_TMR_01.Text = lblSUBMENU_05_02_SECT_03_TMR_01.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_01.Tag) + 150).Remove(0, 21)

        End If

        ' The offset of 150 is shared by the eight timer labels here and the eight in menu 03. Two
        ' timer labels with the same Tag therefore show the same suffix.
        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_02.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_02.Text = lblSUBMENU_05_02_SECT_03_TMR_02.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_02.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_03.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_03.Text = lblSUBMENU_05_02_SECT_03_TMR_03.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_03.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_04.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_04.Text = lblSUBMENU_05_02_SECT_03_TMR_04.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_04.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_05.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_05.Text = lblSUBMENU_05_02_SECT_03_TMR_05.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_05.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_06.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_06.Text = lblSUBMENU_05_02_SECT_03_TMR_06.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_06.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_07.Tag) > 0) Then

            lblSUBMENU_05_02_SECT_03_TMR_07.Text = lblSUBMENU_05_02_SECT_03_TMR_07.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_07.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_02_SECT_03_TMR_08.Tag) > 0) Then

            ' The timer blocks have no Else branch. A label whose Tag is zero or below is left
            ' exactly as it was, even when the language has just changed.
            lblSUBMENU_05_02_SECT_03_TMR_08.Text = lblSUBMENU_05_02_SECT_03_TMR_08.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_02_SECT_03_TMR_08.Tag) + 150).Remove(0, 21)

        End If

        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 01 ###############################################
        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 01 ###############################################

        grbSUBMENU_05_03_SECT_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_01.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 02 ###############################################
        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 02 ###############################################

        grbSUBMENU_05_03_SECT_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_02.Tag).Remove(0, 21)
        ' ALBA, TRAM and LOCA are three grb controls inside this section. Their captions come from
        ' their own Tags, like the labels' captions.
        grbSUBMENU_05_03_SECT_02_ALBA.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_02_ALBA.Tag).Remove(0, 21)
        grbSUBMENU_05_03_SECT_02_TRAM.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_02_TRAM.Tag).Remove(0, 21)
        grbSUBMENU_05_03_SECT_02_LOCA.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_02_LOCA.Tag).Remove(0, 21)
        ' The ALBA and TRAM cmb controls always receive strings 174 and 175 in their first two
        ' entries, with no item-count test, so each must hold at least two entries when this runs.
        ' The same pair is used below for menu 03's section-03 boxes when a _CMD Tag equals &H2E.
        cmbSUBMENU_05_03_SECT_02_ALBA.Items.Item(0) = INTERFACE_CaricaStringa(174)
        cmbSUBMENU_05_03_SECT_02_ALBA.Items.Item(1) = INTERFACE_CaricaStringa(175)
        cmbSUBMENU_05_03_SECT_02_TRAM.Items.Item(0) = INTERFACE_CaricaStringa(174)
        cmbSUBMENU_05_03_SECT_02_TRAM.Items.Item(1) = INTERFACE_CaricaStringa(175)

        ' The LOCA group gets three labels, 03 to 05, and no cmb item list is refreshed for it
        ' here.
        lblSUBMENU_05_03_SECT_02_LOCA_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_02_LOCA_03.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_02_LOCA_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_02_LOCA_04.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_02_LOCA_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_02_LOCA_05.Tag).Remove(0, 21)

        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 03 ###############################################
        ' LBL - SUBMENU 05 -> MENU 03 -> SEZIONE 03 ###############################################

        grbSUBMENU_05_03_SECT_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_05_03_SECT_03.Tag).Remove(0, 21)

        ' Menu 03's eight DAY labels mirror those of menu 02's section 03 but read their own Tags.
        lblSUBMENU_05_03_SECT_03_DAY_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_01.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_02.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_03.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_04.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_04.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_05.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_06.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_07.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_07.Tag).Remove(0, 21)
        lblSUBMENU_05_03_SECT_03_DAY_08.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_05_03_SECT_03_DAY_08.Tag).Remove(0, 21)

        ' Unlike menu 02's boxes, a two-entry box here has a second choice. It gets strings 174
        ' and 175 when the Tag of lblSUBMENU_05_01_SECT_04_CMD or of lblSUBMENU_05_01_SECT_05_CMD
        ' equals &H2E, and otherwise 128 and 129, as in menu 02. Boxes with any other count get
        ' 147 to 149 whatever those Tags hold.
        If (cmbSUBMENU_05_03_SECT_03_01.Items.Count = 2) Then

            ' &H2E is 46. With the SECT_04_CMD Tag at 46, OrElse short-circuits and the
            ' SECT_05_CMD Tag is not converted at all. With it at, say, 12, the second Tag is
            ' converted and compared. The method never writes these two Tags, so the test gives
            ' the same result for all eight boxes in one run.
            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_01.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_01.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                ' When neither Tag equals 46, a two-entry box here takes strings 128 and 129,
                ' matching menu 02's two-entry boxes.
                cmbSUBMENU_05_03_SECT_03_01.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_01.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            ' The three-entry form ignores both _CMD Tags. As in menu 02, it writes indices 0 to 2
            ' and needs at least three entries.
            cmbSUBMENU_05_03_SECT_03_01.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_01.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_01.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_02.Items.Count = 2) Then

            ' The same &H2E test is written again for every box, so changing the rule means
            ' editing all eight copies alike. If one copy were left different, boxes of one
            ' section would show different wording for the same Tags.
            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_02.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_02.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_02.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_02.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_02.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_02.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_02.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_03.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_03.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_03.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_03.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_03.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_03.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_03.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_03.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_04.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_04.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_04.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_04.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_04.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_04.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_04.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_04.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_05.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_05.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_05.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_05.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_05.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_05.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_05.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_05.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_06.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_06.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_06.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_06.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_06.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_06.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_06.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_06.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_07.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_07.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_07.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_07.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_07.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_07.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_07.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_07.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        If (cmbSUBMENU_05_03_SECT_03_08.Items.Count = 2) Then

            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = &H2E OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = &H2E Then

                cmbSUBMENU_05_03_SECT_03_08.Items.Item(0) = INTERFACE_CaricaStringa(174)
                cmbSUBMENU_05_03_SECT_03_08.Items.Item(1) = INTERFACE_CaricaStringa(175)

            Else

                cmbSUBMENU_05_03_SECT_03_08.Items.Item(0) = INTERFACE_CaricaStringa(128)
                cmbSUBMENU_05_03_SECT_03_08.Items.Item(1) = INTERFACE_CaricaStringa(129)

            End If

        Else

            cmbSUBMENU_05_03_SECT_03_08.Items.Item(0) = INTERFACE_CaricaStringa(147)
            cmbSUBMENU_05_03_SECT_03_08.Items.Item(1) = INTERFACE_CaricaStringa(148)
            cmbSUBMENU_05_03_SECT_03_08.Items.Item(2) = INTERFACE_CaricaStringa(149)

        End If

        ' Menu 03's timer labels follow the same Tag + 150 rule and three-character prefix as menu
        ' 02's. Each reads its own Tag, so a zero Tag here skips only this label.
        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_01.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_01.Text = lblSUBMENU_05_03_SECT_03_TMR_01.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_01.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_02.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_02.Text = lblSUBMENU_05_03_SECT_03_TMR_02.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_02.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_03.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_03.Text = lblSUBMENU_05_03_SECT_03_TMR_03.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_03.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_04.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_04.Text = lblSUBMENU_05_03_SECT_03_TMR_04.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_04.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_05.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_05.Text = lblSUBMENU_05_03_SECT_03_TMR_05.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_05.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_06.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_06.Text = lblSUBMENU_05_03_SECT_03_TMR_06.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_06.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_07.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_07.Text = lblSUBMENU_05_03_SECT_03_TMR_07.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_07.Tag) + 150).Remove(0, 21)

        End If

        If (CInt(lblSUBMENU_05_03_SECT_03_TMR_08.Tag) > 0) Then

            lblSUBMENU_05_03_SECT_03_TMR_08.Text = lblSUBMENU_05_03_SECT_03_TMR_08.Text.Substring(0, 3) + STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(CInt(lblSUBMENU_05_03_SECT_03_TMR_08.Tag) + 150).Remove(0, 21)

        End If

        ' LBL - SUBMENU 06 ########################################################################
        ' LBL - SUBMENU 06 ########################################################################

        lblSUBMENU_06.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06.Tag).Remove(0, 21)

        ' LBL - SUBMENU 06 -> MENU 01 #############################################################
        ' LBL - SUBMENU 06 -> MENU 01 #############################################################

        lblSUBMENU_06_01_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_01.Tag).Remove(0, 21)
        ' Submenu 06's first menu sets labels numbered 01, 02, 03, 05 and 07, then two command
        ' labels, _08_CMD and _09_CMD, each with its own Tag.
        lblSUBMENU_06_01_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_02.Tag).Remove(0, 21)
        lblSUBMENU_06_01_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_03.Tag).Remove(0, 21)
        lblSUBMENU_06_01_05.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_05.Tag).Remove(0, 21)
        lblSUBMENU_06_01_07.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_07.Tag).Remove(0, 21)
        lblSUBMENU_06_01_08_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_08_CMD.Tag).Remove(0, 21)
        lblSUBMENU_06_01_09_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_06_01_09_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PININSERI ####################################################
        ' LBL - SUBMENU CONDIVISI -> PININSERI ####################################################

        lblSUBMENU_XX_PININS_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PININS_TITLE.Tag).Remove(0, 21)
        ' The report caption is the trimmed row for its Tag, with the ToString result of
        ' RCQ500W00_PIN_Tentativi appended directly and no separator. Any space or punctuation
        ' before the number must therefore already end the table row. If the value is 3, the label
        ' ends in 3. Because the text is rebuilt from the row on each run, the number is never
        ' appended twice.
        lblSUBMENU_XX_PININS_REPORT.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PININS_REPORT.Tag).Remove(0, 21) + RCQ500W00_PIN_Tentativi.ToString
        lblSUBMENU_XX_PININS_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PININS_CMD_01.Tag).Remove(0, 21)
        ' The two PININS command labels follow the report line, and unlike it they get nothing
        ' appended.
        lblSUBMENU_XX_PININS_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PININS_CMD_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PINFORZATURA #################################################
        ' LBL - SUBMENU CONDIVISI -> PINFORZATURA #################################################

        lblSUBMENU_XX_PINFOR_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_TITLE.Tag).Remove(0, 21)
        ' The PINFOR panel has a title, a subtitle, two option blocks of title, info and command,
        ' and a separate _CANC_CMD label, nine lookups set in sequence.
        lblSUBMENU_XX_PINFOR_SUBTITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_SUBTITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT1_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT1_TITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT1_INFO.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT1_INFO.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT1_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT1_CMD.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT2_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT2_TITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT2_INFO.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT2_INFO.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINFOR_OPT2_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_OPT2_CMD.Tag).Remove(0, 21)
        ' _CANC_CMD reads its own Tag, separate from the command label of either option.
        lblSUBMENU_XX_PINFOR_CANC_CMD.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINFOR_CANC_CMD.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PINSBLOCCO ###################################################
        ' LBL - SUBMENU CONDIVISI -> PINSBLOCCO ###################################################

        lblSUBMENU_XX_PINSBL_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINSBL_TITLE.Tag).Remove(0, 21)
        ' The PINSBL panel mixes a label title, two grb captions and two command labels, and grb
        ' and lbl controls take their Text the same way.
        grbSUBMENU_XX_PINSBL_CTRL.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINSBL_CTRL.Tag).Remove(0, 21)
        grbSUBMENU_XX_PINSBL_SBLK.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINSBL_SBLK.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINSBL_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINSBL_CMD_01.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINSBL_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINSBL_CMD_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PINMODIFICA ##################################################
        ' LBL - SUBMENU CONDIVISI -> PINMODIFICA ##################################################

        lblSUBMENU_XX_PINMOD_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINMOD_TITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINMOD_SUBTITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINMOD_SUBTITLE.Tag).Remove(0, 21)
        ' PINMOD sets a title, a subtitle, three grb captions and two command labels, seven
        ' lookups in all.
        grbSUBMENU_XX_PINMOD_CTRL_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINMOD_CTRL_01.Tag).Remove(0, 21)
        grbSUBMENU_XX_PINMOD_CTRL_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINMOD_CTRL_02.Tag).Remove(0, 21)
        grbSUBMENU_XX_PINMOD_CTRL_03.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINMOD_CTRL_03.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINMOD_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINMOD_CMD_01.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINMOD_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINMOD_CMD_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PINABILITAZIONE ##############################################
        ' LBL - SUBMENU CONDIVISI -> PINABILITAZIONE ##############################################

        lblSUBMENU_XX_PINENA_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINENA_TITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINENA_SUBTITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINENA_SUBTITLE.Tag).Remove(0, 21)
        ' PINENA has two grb captions where PINMOD has three. The panels share no lines, so each
        ' needs its own edits.
        grbSUBMENU_XX_PINENA_CTRL_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINENA_CTRL_01.Tag).Remove(0, 21)
        grbSUBMENU_XX_PINENA_CTRL_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINENA_CTRL_02.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINENA_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINENA_CMD_01.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINENA_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINENA_CMD_02.Tag).Remove(0, 21)

        ' LBL - SUBMENU CONDIVISI -> PINDISABILITAZIONE ###########################################
        ' LBL - SUBMENU CONDIVISI -> PINDISABILITAZIONE ###########################################

        lblSUBMENU_XX_PINDIS_TITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINDIS_TITLE.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINDIS_SUBTITLE.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINDIS_SUBTITLE.Tag).Remove(0, 21)
        ' PINDIS closes the method with one grb caption and two command labels. These are the last
        ' controls relabelled, so they are the first to keep their old text when any lookup above
        ' throws.
        grbSUBMENU_XX_PINDIS_CTRL_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(grbSUBMENU_XX_PINDIS_CTRL_01.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINDIS_CMD_01.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINDIS_CMD_01.Tag).Remove(0, 21)
        lblSUBMENU_XX_PINDIS_CMD_02.Text = STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(lblSUBMENU_XX_PINDIS_CMD_02.Tag).Remove(0, 21)


    End Sub

#End Region

End Class
