' Stand-in for the report viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer): it
' shows the report handed in as ReportSource, the same lines and pictures the PDF export writes,
' in a scrolling panel.
Imports System.Windows.Forms

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Panel

        Private m_Source As Object
        Private m_Items As New List(Of Object)

        Public Property ActiveViewIndex As Integer
        ''' <summary>
        ''' SelectionFormula and ViewTimeSelectionFormula are only stored here and filter nothing,
        ''' unlike the Crystal Reports viewer, which applies them to the records it shows.
        ''' </summary>
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Sub New()
            AutoScroll = True
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Property ReportSource() As Object
            Get
                Return m_Source
            End Get
            Set(ByVal Value As Object)
                m_Source = Value
                m_Items = New List(Of Object)
                If TypeOf Value Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                    For Each item As Object In CType(Value, CrystalDecisions.CrystalReports.Engine.ReportDocument).Render()
                        If TypeOf item Is Byte() Then item = Image.FromStream(New IO.MemoryStream(CType(item, Byte())))
                        m_Items.Add(item)
                    Next
                End If
                Dim h As Integer = 10
                For Each item As Object In m_Items
                    h += ItemHeight(item)
                Next
                AutoScrollMinSize = New Size(0, h)
                Invalidate()
            End Set
        End Property

        Private Function ItemHeight(ByVal item As Object) As Integer
            If TypeOf item Is Image Then Return CType(item, Image).Height \ 2 + 6
            Return Font.Height + 4
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = 10 + AutoScrollPosition.Y
            For Each item As Object In m_Items
                If TypeOf item Is Image Then
                    Dim img As Image = CType(item, Image)
                    e.Graphics.DrawImage(img, 10, y, img.Width \ 2, img.Height \ 2)
                Else
                    e.Graphics.DrawString(CStr(item), Font, Brushes.Black, 10, y)
                End If
                y += ItemHeight(item)
            Next
        End Sub
    End Class

End Namespace
