' Paints a bitmap loaded from an embedded resource as the form's background at the top-left
' corner, and shares it through the IControlBackground interface.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection

Public Class FormBase
    Inherits Form
    Implements IControlBackground

    Private background As Bitmap

    Public Sub New()
        background = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("background.jpg"))
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawImage(background, 0, 0)
    End Sub

    ''' <summary>
    ''' Shadows hides the inherited BackgroundImage, so code using this type or the interface gets
    ''' this bitmap.
    ''' </summary>
    Public Shadows ReadOnly Property BackgroundImage() As System.Drawing.Image Implements IControlBackground.BackgroundImage
        Get
            Return background
        End Get
    End Property

    Public Sub ChangeBackground(ByVal b As Bitmap)
        background = b
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then background.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
