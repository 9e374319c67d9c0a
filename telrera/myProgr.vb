Namespace myProgress
    ''' <summary>
    ''' The progress bar of the main window: a bar filled from Minimum to myValue of Maximum,
    ''' shaded from StartColor to EndColor when Gradient is on, with an optional label.
    ''' </summary>
    Public Class myProgr
        Inherits Control

        ''' <summary>
        ''' All three default to 0, and while Maximum is not above Minimum, OnPaint draws no bar at
        ''' all.
        ''' </summary>
        Private lMin, lMax, lValue As Long
        Private cStart As Color = Color.LightCyan
        Private cEnd As Color = Color.DodgerBlue
        Public Gradient As Boolean = True
        Public Animation As Boolean
        Public AnimationColor As Color
        Public LabelShow As Boolean
        Public LabelText As String
        Public LabelColor As Color
        Public LabelFontName As String
        Public LabelFontSize As Single
        Public LabelFontStyle As Object

        Public Sub New()
            ' UserPaint and AllPaintingInWmPaint leave all drawing to OnPaint, double buffering
            ' avoids flicker, and ResizeRedraw repaints on resize because the bar width depends on
            ' Width.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Property Minimum() As Long
            Get
                Return lMin
            End Get
            Set(ByVal value As Long)
                lMin = value
                ' Invalidate only queues a repaint, so several setters called together cost one
                ' paint.
                Invalidate()
            End Set
        End Property

        Property Maximum() As Long
            Get
                Return lMax
            End Get
            Set(ByVal value As Long)
                lMax = value
                Invalidate()
            End Set
        End Property

        Property myValue() As Long
            Get
                Return lValue
            End Get
            Set(ByVal value As Long)
                lValue = value
                ' Refresh repaints at once, unlike the other setters, so the bar moves even while
                ' a long loop keeps the UI thread busy.
                Refresh()
            End Set
        End Property

        Property StartColor() As Color
            Get
                Return cStart
            End Get
            Set(ByVal value As Color)
                cStart = value
                Invalidate()
            End Set
        End Property

        Property EndColor() As Color
            Get
                Return cEnd
            End Get
            Set(ByVal value As Color)
                cEnd = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim w As Integer = 0
            ' The value is clamped to Minimum..Maximum and scaled to the inner width. For example,
            ' Width 202, range 0 to 100 and value 50 give 200 * 50 / 100 = 100 pixels. The lMax >
            ' lMin test also avoids dividing by zero.
            If lMax > lMin Then w = CInt((Width - 2) * (Math.Min(Math.Max(lValue, lMin), lMax) - lMin) / (lMax - lMin))
            ' Drawing only with a positive width and room inside the border keeps the gradient
            ' brush from getting an empty rectangle, which it rejects.
            If w > 0 And Height > 2 Then
                Dim r As New Rectangle(1, 1, w, Height - 2)
                If Gradient Then
                    ' The gradient spans only the filled part, so the whole StartColor to EndColor
                    ' range shows at any value.
                    Using b As New Drawing2D.LinearGradientBrush(r, cStart, cEnd, Drawing2D.LinearGradientMode.Horizontal)
                        e.Graphics.FillRectangle(b, r)
                    End Using
                Else
                    Using b As New SolidBrush(cEnd)
                        e.Graphics.FillRectangle(b, r)
                    End Using
                End If
            End If
            If LabelShow AndAlso LabelText <> "" Then
                ' An unset LabelColor is empty, so the text falls back to ForeColor.
                TextRenderer.DrawText(e.Graphics, LabelText, Font, ClientRectangle, If(LabelColor.IsEmpty, ForeColor, LabelColor), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class
End Namespace
