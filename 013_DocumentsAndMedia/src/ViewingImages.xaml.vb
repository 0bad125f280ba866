Imports System.Windows
Imports System.Windows.Media.Imaging

Partial Public Class ViewingImages : Inherits Window
    Private Sub LoadPicture(ByVal fileName As String)
        ' Initialize the image.
        Dim bi As BitmapImage = New BitmapImage()
        ' BitmapImage properties take effect only when set between BeginInit and EndInit.
        bi.BeginInit()
        bi.UriSource = New Uri(fileName, UriKind.RelativeOrAbsolute)
        bi.EndInit()
        ' Set the image as the source for Image1.
        Image1.Source = bi
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
