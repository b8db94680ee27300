''' <summary>
''' The RGB counterpart of FlyoutColorAplha, used by flyoutwithdrop: the same red, green and blue
''' sliders and swatch, with the alpha slider hidden and alpha kept at 255.
''' </summary>
Public Class FlyoutColor
    Inherits FlyoutColorAplha

    Shadows Event ColorChanged(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)

    Public Sub New()
        MyBase.New()
        TrA.Visible = False
    End Sub

    Private Sub FlyoutColorAplha_ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer, ByVal A1 As Integer) Handles MyBase.ColorChanged
        RaiseEvent ColorChanged(R1, G1, B1)
    End Sub
End Class
