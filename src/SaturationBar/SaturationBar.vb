' A PictureBox that shows an integer from 0 to 100 as a horizontal bar, drawn into a new bitmap
' that becomes its background image. Setting Momentanwert clamps the value and repaints at once,
' and a size change also repaints, so the bar always matches the current value and size.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class SaturationBar
    Inherits System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Backing value, kept within 0–100 by the property setter.
    ''' </summary>
    Private varValueMomWert As Integer = 0

    <Category("Bar Values"), Browsable(True)> Public Property Momentanwert() As Integer
        Get
            Momentanwert = varValueMomWert
        End Get

        Set(ByVal value As Integer)
            ' Out-of-range input is clamped, not rejected: -3 stores 0 and 150 stores 100.
            Select Case value
                Case Is < 0
                    varValueMomWert = 0
                Case Is > 100
                    varValueMomWert = 100
                Case Else
                    varValueMomWert = value
            End Select
            PaintBackground()
        End Set
    End Property

    Private Sub PaintBackground()
        Dim objBitmapCanvas As Bitmap
        Dim objCanvasBuffer As Graphics
        Dim intBarWidth As Integer
        Dim rectRec As Rectangle

        ' A Bitmap cannot be created with a zero dimension, so painting is skipped until the
        ' control has a size.
        If ((Me.Height = 0) Or (Me.Width = 0)) Then Exit Sub

        objBitmapCanvas = New Bitmap(Me.Width, Me.Height)
        objCanvasBuffer = Graphics.FromImage(objBitmapCanvas)
        objCanvasBuffer.Clear(Color.FromName("Window"))

        ' Colour bands: up to 5 is yellow, 6–90 lime green, 91–100 red, each with a black line at
        ' the bar's end.
        Select Case varValueMomWert
            Case Is <= 5
                ' Bar width is proportional to the value: 50 on a 200-pixel-wide control gives 100
                ' pixels.
                intBarWidth = CInt((varValueMomWert / 100) * Me.Width)
                rectRec = New Rectangle(0, 0, intBarWidth, Me.Height)
                objCanvasBuffer.FillRectangle(Brushes.Yellow, rectRec)
                objCanvasBuffer.DrawLine(Pens.Black, intBarWidth, 0, intBarWidth, Me.Height)
            Case Is <= 90
                intBarWidth = CInt((varValueMomWert / 100) * Me.Width)
                rectRec = New Rectangle(0, 0, intBarWidth, Me.Height)
                objCanvasBuffer.FillRectangle(Brushes.LimeGreen, rectRec)
                objCanvasBuffer.DrawLine(Pens.Black, intBarWidth, 0, intBarWidth, Me.Height)
            Case Is <= 100
                intBarWidth = CInt((varValueMomWert / 100) * Me.Width)
                rectRec = New Rectangle(0, 0, intBarWidth, Me.Height)
                objCanvasBuffer.FillRectangle(Brushes.Red, rectRec)
                objCanvasBuffer.DrawLine(Pens.Black, intBarWidth, 0, intBarWidth, Me.Height)
        End Select
        ' The bitmap of the previous paint is released once the new one is shown.
        Dim objOldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = objBitmapCanvas
        If objOldImage IsNot Nothing Then objOldImage.Dispose()

        ' Only the Graphics is released; the bitmap stays in use as the background image.
        objCanvasBuffer.Dispose()
        objCanvasBuffer = Nothing
    End Sub

    ''' <summary>
    ''' Makes the protected SetStyle callable from outside the control.
    ''' </summary>
    Public Sub MySetStyle(ByVal flag As ControlStyles, ByVal value As Boolean)
        MyBase.SetStyle(flag, value)
        Exit Sub
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        ' Rebuilds the bitmap so the bar is redrawn at the new size.
        PaintBackground()
        Exit Sub
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Exit Sub
    End Sub

End Class
