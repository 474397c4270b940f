' Builds a vertical gradient brush that fades from dark grey at the top to black at the given
' height.
Imports System.Drawing.Drawing2D
Module modPaint

    Function PaintBG(ByVal myheight As Integer) As System.Drawing.Drawing2D.LinearGradientBrush
        Return New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, myheight), Color.FromArgb(255, 51, 51, 51), Color.Black)
    End Function

End Module
