<System.ComponentModel.ToolboxItem(True)> _
Public Class myPanel
    Inherits Panel

    ''' <summary>
    ''' Styles are set before the control is created, so buffering applies from the first paint.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Ignore the erase-background message; all painting happens in WM_PAINT
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Paint through a buffer to reduce flicker
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' Act as a container for other controls
        SetStyle(ControlStyles.ContainerControl, True)
        ' Redraw the control whenever it is resized
        SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

End Class
