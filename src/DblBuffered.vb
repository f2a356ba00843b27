''' <summary>
''' Controlli standard con il double buffering attivo, usati dai file del designer.
''' </summary>
Public Class Label_DblBuffered
    Inherits Label
    ''' <summary>
    ''' DoubleBuffered is a protected property of Control, so it can only be turned on from a
    ''' subclass; each wrapper class here exists to set it.
    ''' </summary>
    Public Sub New()
        ' Set in the constructor, so every instance the designer creates paints off-screen first,
        ' which cuts flicker on redraw.
        DoubleBuffered = True
    End Sub
End Class

Public Class Panel_DblBuffered
    Inherits Panel
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class TableLayoutPanel_DblBuffered
    Inherits TableLayoutPanel
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class GroupBox_DblBuffered
    Inherits GroupBox
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class SplitContainer_DblBuffered
    Inherits SplitContainer
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class
