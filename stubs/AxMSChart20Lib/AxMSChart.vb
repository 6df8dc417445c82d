' Stand-in for the MSChart ActiveX control (AxMSChart20Lib.AxMSChart): a plain control that keeps
' the rows and values set on it (Row selects the current row, RowLabel and Data act on it) and
' draws them as a simple line scaled to the largest value.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.AxMSChart20Lib
    Public Class AxMSChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly values As New Dictionary(Of Integer, Double)
        Private ReadOnly labels As New Dictionary(Of Integer, String)
        Private currentRow As Integer = 1

        Public Property DataSource As Object
        Public Property OcxState As AxHost.State

        Public Property Row As Integer
            Get
                Return currentRow
            End Get
            Set(ByVal value As Integer)
                currentRow = value
            End Set
        End Property

        Public Property RowLabel As String
            Get
                Return If(labels.ContainsKey(currentRow), labels(currentRow), "")
            End Get
            Set(ByVal value As String)
                labels(currentRow) = value
            End Set
        End Property

        Public Property Data As Object
            Get
                Return If(values.ContainsKey(currentRow), values(currentRow), 0.0)
            End Get
            Set(ByVal value As Object)
                values(currentRow) = CDbl(value)
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.White)
            If values.Count < 2 Then Return
            Dim rows = values.Keys.OrderBy(Function(r) r).ToList()
            Dim largest = Math.Max(1.0, values.Values.Max())
            Dim points = rows.Select(Function(r, k) New PointF(k * (Width - 1) / (rows.Count - 1), (Height - 1) * (1 - values(r) / largest))).ToArray()
            e.Graphics.DrawLines(Pens.Blue, points)
        End Sub
    End Class
End Namespace
