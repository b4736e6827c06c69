''' <summary>
''' The keypad's picture button: it shows BackgroundImage, shows PressedImage while the mouse
''' button is held down on it, draws a one-pixel frame in ForeColor and raises Click.
''' </summary>
Public Class PictureButton
    Inherits Control

    Dim bPressed As Boolean
    Dim imgPressed As Image

    Public Sub New()
        MyBase.New()
        ' OnMouseUp raises Click itself, so a quick second tap is a key press too, not a DoubleClick.
        SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, False)
    End Sub

    Public Property PressedImage() As Image
        Get
            Return imgPressed
        End Get
        Set(ByVal Value As Image)
            imgPressed = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        bPressed = True
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Dim bClick As Boolean = bPressed And ClientRectangle.Contains(e.X, e.Y)
        bPressed = False
        Invalidate()
        MyBase.OnMouseUp(e)
        If bClick Then OnClick(EventArgs.Empty)
    End Sub

    ' The base class paints BackgroundImage; the pressed face and the frame go on top of it.
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If bPressed And Not imgPressed Is Nothing Then e.Graphics.DrawImage(imgPressed, ClientRectangle)
        Dim pn As New Pen(ForeColor)
        e.Graphics.DrawRectangle(pn, 0, 0, Width - 1, Height - 1)
        pn.Dispose()
        MyBase.OnPaint(e)
    End Sub

End Class
