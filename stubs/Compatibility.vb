' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which can't
' be had here: only the members that NL Guide calls.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function

        ' Twips per pixel at the screen's resolution (1440 twips an inch).
        Private Function TwipsPerPixel(ByVal horizontal As Boolean) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return 1440 / If(horizontal, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel(True)
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixel(False)
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel(True)
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel(False)
        End Function

    End Module

    ''' <summary>A control array of text boxes: boxes are reached by index, and a mouse-down on
    ''' any of them raises the array's MouseDown.</summary>
    Public Class TextBoxArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly boxes As New Dictionary(Of Short, TextBox)

        Public Event MouseDown As MouseEventHandler

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TextBox
            Get
                Return boxes(Index)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As TextBox, ByVal Index As Short)
            boxes(Index) = o
            AddHandler o.MouseDown, Sub(sender, e) RaiseEvent MouseDown(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
