' Stand-in for the MapWinGIS ActiveX map control (AxMapWinGIS.AxMap), which has no COM or registry
' package here. It keeps the points that Form1 draws and paints them in the control's own pixels.
Namespace MapWinGIS
    Public Enum tkDrawReferenceList
        dlScreenReferencedList
    End Enum
End Namespace

Namespace AxMapWinGIS
    Public Class AxMap
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Structure MapPoint
            Dim X, Y, Size As Double
            Dim Colour As Color
        End Structure

        Private ReadOnly points As New List(Of MapPoint)
        Private drawings As Integer

        Public Sub New()
            BackColor = Color.White
        End Sub

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Function NewDrawing(ByVal projection As MapWinGIS.tkDrawReferenceList) As Integer
            drawings += 1
            Return drawings
        End Function

        Public Function AddLayer(ByVal layer As Object, ByVal visible As Boolean) As Integer
            Return CInt(layer)
        End Function

        ''' <summary>Draws a filled point of the given diameter centred at x, y; the colour is VB's RGB value.</summary>
        Public Sub DrawPoint(ByVal x As Double, ByVal y As Double, ByVal size As Double, ByVal colour As UInteger)
            Dim p As New MapPoint With {.X = x, .Y = y, .Size = size,
                .Colour = Color.FromArgb(CInt(colour And &HFFUI), CInt((colour >> 8) And &HFFUI), CInt((colour >> 16) And &HFFUI))}
            points.Add(p)
            If IsHandleCreated Then
                Using g As Graphics = CreateGraphics()
                    PaintPoint(g, p)
                End Using
            End If
        End Sub

        Public Sub ClearDrawings()
            points.Clear()
            Refresh()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each p As MapPoint In points
                PaintPoint(e.Graphics, p)
            Next
        End Sub

        Private Shared Sub PaintPoint(ByVal g As Graphics, ByVal p As MapPoint)
            Using b As New SolidBrush(p.Colour)
                g.FillEllipse(b, CSng(p.X - p.Size / 2), CSng(p.Y - p.Size / 2), CSng(p.Size), CSng(p.Size))
            End Using
        End Sub
    End Class
End Namespace
