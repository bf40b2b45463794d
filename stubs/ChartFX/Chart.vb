' Stand-in for the chart control (SoftwareFX.ChartFX): a control that draws its DataSource as a
' pie, area or bar chart, with the text column as labels and the first numeric column as values,
' its Y axis (range, step and label format), constant lines and legend.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace SoftwareFX.ChartFX

    Public Enum Gallery
        Lines = 1
        Bar = 2
        Area = 3
        Pie = 4
    End Enum

    Public Enum AxisFormat
        None = 0
        Number = 1
        Currency = 2
        Percentage = 4
    End Enum

    Public Enum AxisItem
        AxisY = 0
        AxisX = 2
    End Enum

    Public Class LegendBoxBase
        Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 8)
    End Class

    Public Class ValueFormat
        Public Property Decimals As Integer
        Public Property Format As AxisFormat
    End Class

    Public Class Axis
        Public Property Visible As Boolean = True
        Public Property Min As Double = Double.NaN
        Public Property Max As Double = Double.NaN
        Public Property [Step] As Double
        Public Property LabelAngle As Integer
        Public ReadOnly Property LabelsFormat As New ValueFormat

        ''' <summary>
        ''' Currency is shown here as a plain number with no currency sign, unlike ChartFX, which
        ''' formats currency labels with one.
        ''' </summary>
        Friend Function Label(ByVal value As Double) As String
            Dim fmt As String = "F" & LabelsFormat.Decimals
            If LabelsFormat.Format = AxisFormat.Percentage Then Return (value * 100).ToString(fmt) & "%"
            Return value.ToString(fmt)
        End Function
    End Class

    Public Class ConstantLine
        Public Property Axis As AxisItem
        Public Property Color As Color = Color.Black
        Public Property Style As DashStyle
        Public Property ShowText As Boolean
        Public Property Width As Integer = 1
        Public Property Value As Double
        Public Property ShowLine As Boolean = True
    End Class

    ' Lines are made as they are asked for, so Item(0) is there on a new chart.
    Public Class ConstantLineCollection
        Friend Lines As New List(Of ConstantLine)
        Default Public ReadOnly Property Item(ByVal index As Integer) As ConstantLine
            Get
                While Lines.Count <= index
                    Lines.Add(New ConstantLine)
                End While
                Return Lines(index)
            End Get
        End Property
    End Class

    Public Class PointAttributes
        Public Property SeparateSlice As Integer
    End Class

    Public Class Chart
        Inherits Control

        Private m_Points As New Dictionary(Of Integer, PointAttributes)
        Private m_Pie As New Global.SoftwareFX.ChartFX.GalleryObj.Pie

        Public Property Gallery As Gallery = Gallery.Bar
        Public Property BorderColor As Color
        Public Property BorderObject As Object
        ''' <summary>
        ''' Chart3D is stored but never read, so every chart is drawn flat, unlike ChartFX, which
        ''' draws the chart in 3D when it is set.
        ''' </summary>
        Public Property Chart3D As Boolean
        Public Property DataSource As Object
        Public Property LegendBox As Boolean
        Public ReadOnly Property LegendBoxObj As New LegendBoxBase
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property ConstantLines As New ConstantLineCollection

        Public ReadOnly Property Point(ByVal index As Integer) As PointAttributes
            Get
                If Not m_Points.ContainsKey(index) Then m_Points(index) = New PointAttributes
                Return m_Points(index)
            End Get
        End Property

        Public ReadOnly Property GalleryObj As Object
            Get
                If Gallery = Gallery.Pie Then Return m_Pie
                Return Nothing
            End Get
        End Property

        Public Shadows Sub DrawToBitmap(ByVal bitmap As Bitmap, ByVal targetBounds As Rectangle)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Draw(g, targetBounds)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        ' The labels come from the first text column and the values from the first numeric one.
        Private Sub ReadData(ByVal labels As List(Of String), ByVal values As List(Of Double))
            Dim dt As DataTable = TryCast(DataSource, DataTable)
            If dt Is Nothing Then Return
            Dim labelCol As DataColumn = Nothing, valueCol As DataColumn = Nothing
            For Each c As DataColumn In dt.Columns
                If c.DataType Is GetType(String) Then
                    If labelCol Is Nothing Then labelCol = c
                ElseIf c.DataType IsNot GetType(Date) AndAlso valueCol Is Nothing Then
                    valueCol = c
                End If
            Next
            If valueCol Is Nothing Then Return
            For Each r As DataRow In dt.Rows
                labels.Add(If(labelCol Is Nothing, "", r(labelCol).ToString))
                values.Add(If(TypeOf r(valueCol) Is DBNull, 0, CDbl(r(valueCol))))
            Next
        End Sub

        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            Dim labels As New List(Of String), values As New List(Of Double)
            ReadData(labels, values)
            g.Clear(BackColor)
            Dim palette As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.Gray}
            If Gallery = Gallery.Pie Then
                Dim total As Double = 0
                For Each v As Double In values
                    total += v
                Next
                Dim d As Integer = Math.Min(bounds.Width \ 2, bounds.Height) - 40
                Dim pie As New Rectangle(bounds.X + 20, bounds.Y + 20, d, d)
                Dim angle As Single = 0
                For i As Integer = 0 To values.Count - 1
                    Dim sweep As Single = If(total > 0, CSng(values(i) / total * 360), 0)
                    Dim r As Rectangle = pie
                    If m_Points.ContainsKey(i) AndAlso m_Points(i).SeparateSlice > 0 Then
                        Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                        r.Offset(CInt(Math.Cos(mid) * m_Points(i).SeparateSlice / 4), CInt(Math.Sin(mid) * m_Points(i).SeparateSlice / 4))
                    End If
                    Using b As New SolidBrush(palette(i Mod palette.Length))
                        g.FillPie(b, r, angle, sweep)
                    End Using
                    angle += sweep
                Next
                ' The legend is drawn only for pies in this stub, unlike ChartFX, which also shows
                ' its legend box for bar, area and line charts.
                If LegendBox Then
                    For i As Integer = 0 To labels.Count - 1
                        Using b As New SolidBrush(palette(i Mod palette.Length))
                            g.FillRectangle(b, pie.Right + 40, pie.Top + i * (LegendBoxObj.Font.Height + 6), 14, 14)
                        End Using
                        g.DrawString(labels(i), LegendBoxObj.Font, Brushes.Black, pie.Right + 60, pie.Top + i * (LegendBoxObj.Font.Height + 6))
                    Next
                End If
                Return
            End If

            Dim max As Double = If(Double.IsNaN(AxisY.Max), 0, AxisY.Max)
            Dim min As Double = If(Double.IsNaN(AxisY.Min), 0, AxisY.Min)
            If Double.IsNaN(AxisY.Max) Then
                For Each v As Double In values
                    max = Math.Max(max, v)
                Next
                If max <= min Then max = min + 1
            End If
            ' The X axis labels, turned by LabelAngle, get the room below the plot that the longest needs.
            Dim labelRoom As Single = 0
            If AxisX.Visible Then
                Dim turn As Double = AxisX.LabelAngle * Math.PI / 180
                For Each label As String In labels
                    Dim s As SizeF = g.MeasureString(label, Font)
                    labelRoom = Math.Max(labelRoom, CSng(s.Width * Math.Abs(Math.Sin(turn)) + s.Height * Math.Abs(Math.Cos(turn))) + 8)
                Next
            End If
            Dim plot As New Rectangle(bounds.X + 120, bounds.Y + 20, bounds.Width - 140, bounds.Height - 40 - CInt(labelRoom))
            Dim yOf As Func(Of Double, Single) = Function(v As Double) CSng(plot.Bottom - (v - min) / (max - min) * plot.Height)
            g.DrawRectangle(Pens.Gray, plot)
            If AxisY.Visible Then
                Dim stepY As Double = If(AxisY.Step > 0, AxisY.Step, (max - min) / 5)
                If AxisY.Step <= 0 AndAlso AxisY.LabelsFormat.Decimals = 0 AndAlso AxisY.LabelsFormat.Format <> AxisFormat.Percentage Then stepY = Math.Max(1, Math.Ceiling(stepY))
                Dim v As Double = min
                While v <= max + stepY / 1000
                    g.DrawString(AxisY.Label(v), Font, Brushes.Black, bounds.X + 2, yOf(v) - Font.Height \ 2)
                    g.DrawLine(Pens.LightGray, plot.Left, yOf(v), plot.Right, yOf(v))
                    v += stepY
                End While
            End If
            If values.Count > 0 Then
                Dim slot As Single = CSng(plot.Width / values.Count)
                If Gallery = Gallery.Area Then
                    Dim pts As New List(Of PointF)
                    pts.Add(New PointF(plot.Left, plot.Bottom))
                    For i As Integer = 0 To values.Count - 1
                        pts.Add(New PointF(plot.Left + slot * (i + 0.5F), yOf(values(i))))
                    Next
                    pts.Add(New PointF(plot.Right, plot.Bottom))
                    g.FillPolygon(New SolidBrush(palette(0)), pts.ToArray)
                Else
                    For i As Integer = 0 To values.Count - 1
                        Dim top As Single = yOf(values(i))
                        g.FillRectangle(New SolidBrush(palette(0)), plot.Left + slot * i + slot / 6, top, slot * 2 / 3, plot.Bottom - top)
                    Next
                End If
                If AxisX.Visible Then
                    For i As Integer = 0 To labels.Count - 1
                        Dim state As Drawing2D.GraphicsState = g.Save()
                        g.TranslateTransform(plot.Left + slot * i + slot / 2, plot.Bottom + 4)
                        g.RotateTransform(AxisX.LabelAngle)
                        g.DrawString(labels(i), Font, Brushes.Black, 0, -Font.Height \ 2)
                        g.Restore(state)
                    Next
                End If
            End If
            For Each line As ConstantLine In ConstantLines.Lines
                If Not line.ShowLine Then Continue For
                Using p As New Pen(line.Color, line.Width)
                    p.DashStyle = line.Style
                    ' The line's Axis is ignored, so a constant line set on AxisX is still drawn
                    ' across at a Y value, unlike ChartFX, which draws it against the X axis.
                    g.DrawLine(p, plot.Left, yOf(line.Value), plot.Right, yOf(line.Value))
                End Using
                If line.ShowText Then g.DrawString(AxisY.Label(line.Value), Font, New SolidBrush(line.Color), plot.Right - 150, yOf(line.Value) - Font.Height)
            Next
        End Sub
    End Class

End Namespace

Namespace SoftwareFX.ChartFX.GalleryObj

    Public Class Pie
        Public Property LabelsInside As Boolean
    End Class

End Namespace
