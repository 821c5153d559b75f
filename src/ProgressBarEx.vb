Imports System.ComponentModel

''' <summary>
''' Barra de progresso do Almox (frmManutencao): desenhada na cor ProgressBarColor, com borda
''' BorderStyle e, se ShowReflection, um brilho claro na metade de cima da barra.
''' </summary>
Public Class ProgressBarEx
    Inherits System.Windows.Forms.ProgressBar
    Implements ISupportInitialize

    Private _borderStyle As BorderStyle = BorderStyle.FixedSingle
    ''' <summary>
    ''' Orange by default; every setter below calls Invalidate because OnPaint draws the whole
    ''' control itself.
    ''' </summary>
    Private _progressBarColor As Color = Color.FromArgb(255, 128, 0)
    Private _showReflection As Boolean = True
    ''' <summary>
    ''' True between BeginInit and EndInit, while OnPaint skips drawing.
    ''' </summary>
    Private _inicializando As Boolean

    Public Sub New()
        MyBase.New()
        ' frmManutencao sets Maximum to the number of stages or rows and calls PerformStep once each.
        Me.Step = 1
        ' UserPaint hands all drawing to OnPaint, and double buffering draws each frame off-screen
        ' before showing it.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property BorderStyle As BorderStyle
        Get
            Return _borderStyle
        End Get
        Set(value As BorderStyle)
            _borderStyle = value
            Me.Invalidate()
        End Set
    End Property

    Public Property ProgressBarColor As Color
        Get
            Return _progressBarColor
        End Get
        Set(value As Color)
            _progressBarColor = value
            Me.Invalidate()
        End Set
    End Property

    Public Property ShowReflection As Boolean
        Get
            Return _showReflection
        End Get
        Set(value As Boolean)
            _showReflection = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Shadows hides the base member only when it is called through a ProgressBarEx reference; a
    ''' ProgressBar reference reaches the base setter, which does not invalidate here.
    ''' </summary>
    Public Shadows Property Value As Integer
        Get
            Return MyBase.Value
        End Get
        Set(value As Integer)
            MyBase.Value = value
            Me.Invalidate()
        End Set
    End Property

    Public Shadows Sub PerformStep()
        MyBase.PerformStep()
        Me.Invalidate()
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        _inicializando = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        _inicializando = False
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' While designer initialization is in progress the control is not painted.
        If _inicializando Then Exit Sub

        Dim area As Rectangle = Me.ClientRectangle
        e.Graphics.Clear(Me.BackColor)

        ' The bar width is proportional to the filled fraction: with Minimum 0, Maximum 10, Value
        ' 3 and 200 pixels of width, the bar is 200 × 0.3 = 60 pixels.
        Dim faixa As Integer = Me.Maximum - Me.Minimum
        Dim largura As Integer = 0
        ' The faixa > 0 test avoids dividing by zero when Minimum equals Maximum; the bar then
        ' stays empty.
        If faixa > 0 Then largura = CInt(area.Width * (CDbl(MyBase.Value - Me.Minimum) / faixa))

        If largura > 0 Then
            Dim barra As New Rectangle(area.X, area.Y, largura, area.Height)
            Using pincel As New SolidBrush(_progressBarColor)
                e.Graphics.FillRectangle(pincel, barra)
            End Using
            If _showReflection Then
                Using brilho As New SolidBrush(Color.FromArgb(90, Color.White))
                    ' Integer division gives the top half, and alpha 90 makes it a translucent
                    ' white over the bar colour.
                    e.Graphics.FillRectangle(brilho, New Rectangle(barra.X, barra.Y, barra.Width, barra.Height \ 2))
                End Using
            End If
        End If

        ' BorderStyle.None matches neither case, so no border is drawn.
        Select Case _borderStyle
            Case BorderStyle.FixedSingle
                ControlPaint.DrawBorder(e.Graphics, area, Color.Gray, ButtonBorderStyle.Solid)
            Case BorderStyle.Fixed3D
                ControlPaint.DrawBorder3D(e.Graphics, area, Border3DStyle.Sunken)
        End Select
    End Sub

End Class
