' Switches the interface language when pictFLAG_SPA or pictFLAG_OLA is clicked. Each handler gives
' the clicked flag its _100 image and the other five their _60 image, stores the matching
' LANG_CODE in STRING_Lingua_CONFIG, then calls INTERFACE_Aggiorna_Stringhe.
Imports System.IO.Ports
Imports System.Management
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.Security.Cryptography.X509Certificates

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region ": Flags Nazione"

    Private Sub pictFLAG_SPA_Click(sender As Object, e As EventArgs) Handles pictFLAG_SPA.Click
        ' All six flags are reset, not just the one selected before, so no record of the active
        ' flag is needed.
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_100
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60

        ' Stored before INTERFACE_Aggiorna_Stringhe runs, so the refresh happens after the new
        ' code is set.
        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_SPA
        INTERFACE_Aggiorna_Stringhe()
    End Sub

    Private Sub pictFLAG_OLA_Click(sender As Object, e As EventArgs) Handles pictFLAG_OLA.Click
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        ' pictFLAG_OLA takes the _100 image here, mirroring the handler above.
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_100

        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_OLA
        INTERFACE_Aggiorna_Stringhe()
    End Sub

#End Region

End Class
