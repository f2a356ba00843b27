Imports System.Runtime.InteropServices

Module CustomFont

#Region "Declaration Font"
    ''' <summary>
    ''' One collection per weight, left Nothing until the first request for that weight fills it.
    ''' The six fields match the six FONT_TYPE values one to one, and being module fields they live
    ''' for the whole process and are shared by every caller.
    ''' </summary>
    Private My_Font_BOLD As Text.PrivateFontCollection = Nothing
    Private My_Font_HEAVY As Text.PrivateFontCollection = Nothing
    Private My_Font_MEDIUM As Text.PrivateFontCollection = Nothing
    Private My_Font_REGULAR As Text.PrivateFontCollection = Nothing
    Private My_Font_LIGHT As Text.PrivateFontCollection = Nothing
    Private My_Font_EXTRALIGHT As Text.PrivateFontCollection = Nothing

    ''' <summary>
    ''' Callers pass these values as FontIndex. GetFont takes a plain Integer, so it also accepts
    ''' any number outside 0 to 5, and such a number gets the fallback font.
    ''' </summary>
    Public Enum FONT_TYPE As Integer
        FONT_TYPE_BOLD = 0
        FONT_TYPE_HEAVY = 1
        FONT_TYPE_MEDIUM = 2
        FONT_TYPE_REGULAR = 3
        FONT_TYPE_LIGHT = 4
        FONT_TYPE_EXTRALIGHT = 5
    End Enum
    ''' <summary>
    ''' Each call returns a new Font built from the cached family for the requested weight. The
    ''' caller owns that Font and disposes it, while the collection stays loaded. Size and style go
    ''' straight to the Font constructor.
    ''' </summary>
    Public ReadOnly Property GetFont(FontIndex As Integer, Size As Single, style As FontStyle) As Font
        Get
            Select Case FontIndex
                Case FONT_TYPE.FONT_TYPE_BOLD
                    ' On the first request for this weight, the embedded font bytes are copied
                    ' into unmanaged memory and registered with the collection. Later calls skip
                    ' to the Return and reuse the loaded family.
                    If My_Font_BOLD Is Nothing Then
                        My_Font_BOLD = New Text.PrivateFontCollection
                        ' The block from AllocCoTaskMem is not released here. AddMemoryFont reads
                        ' the font from this memory, so it must stay valid while the collection is
                        ' in use.
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_BOLD.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_BOLD, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_BOLD.Length)
                        My_Font_BOLD.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_BOLD.Length)
                    End If
                    ' Families(0) relies on the resource holding at least one font family. A
                    ' resource that yields no family makes this index fail.
                    Return New Font(My_Font_BOLD.Families(0), Size, style)
                Case FONT_TYPE.FONT_TYPE_HEAVY
                    ' This is the same load-once pattern as the bold case, using the HEAVY
                    ' resource and field. The remaining cases repeat it for their own weight.
                    If My_Font_HEAVY Is Nothing Then
                        My_Font_HEAVY = New Text.PrivateFontCollection
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_HEAVY.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_HEAVY, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_HEAVY.Length)
                        My_Font_HEAVY.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_HEAVY.Length)
                    End If
                    Return New Font(My_Font_HEAVY.Families(0), Size, style)
                Case FONT_TYPE.FONT_TYPE_MEDIUM
                    If My_Font_MEDIUM Is Nothing Then
                        My_Font_MEDIUM = New Text.PrivateFontCollection
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_MEDIUM.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_MEDIUM, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_MEDIUM.Length)
                        My_Font_MEDIUM.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_MEDIUM.Length)
                    End If
                    Return New Font(My_Font_MEDIUM.Families(0), Size, style)
                Case FONT_TYPE.FONT_TYPE_REGULAR
                    If My_Font_REGULAR Is Nothing Then
                        My_Font_REGULAR = New Text.PrivateFontCollection
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_REGULAR.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_REGULAR, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_REGULAR.Length)
                        My_Font_REGULAR.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_REGULAR.Length)
                    End If
                    Return New Font(My_Font_REGULAR.Families(0), Size, style)
                Case FONT_TYPE.FONT_TYPE_LIGHT
                    If My_Font_LIGHT Is Nothing Then
                        My_Font_LIGHT = New Text.PrivateFontCollection
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_LIGHT.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_LIGHT, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_LIGHT.Length)
                        My_Font_LIGHT.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_LIGHT.Length)
                    End If
                    Return New Font(My_Font_LIGHT.Families(0), Size, style)
                Case FONT_TYPE.FONT_TYPE_EXTRALIGHT
                    If My_Font_EXTRALIGHT Is Nothing Then
                        My_Font_EXTRALIGHT = New Text.PrivateFontCollection
                        Dim pointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.QUANOTIX_MPI_Oswald_EXTRALIGHT.Length)
                        Marshal.Copy(My.Resources.QUANOTIX_MPI_Oswald_EXTRALIGHT, 0, pointer, My.Resources.QUANOTIX_MPI_Oswald_EXTRALIGHT.Length)
                        My_Font_EXTRALIGHT.AddMemoryFont(pointer, My.Resources.QUANOTIX_MPI_Oswald_EXTRALIGHT.Length)
                    End If
                    Return New Font(My_Font_EXTRALIGHT.Families(0), Size, style)
                Case Else
                    ' Any FontIndex not in FONT_TYPE, for example 6 or -1, gets the installed font
                    ' named Calibri instead of an embedded one.
                    Return New Font("Calibri", Size, style)
            End Select
        End Get
    End Property
#End Region

End Module
