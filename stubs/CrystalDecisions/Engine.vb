' Stand-in for the report engine's object model (CrystalDecisions.CrystalReports.Engine). A report
' reads its layout, a plain XML file embedded under its ResourceName (sections holding text, field
' and subreport objects, and the parameters), takes its data and parameter values, and renders
' itself as lines of text and pictures for the PDF export and the viewer. Suppressed sections and
' objects are left out.
Imports System.Collections.ObjectModel
Imports System.Xml

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private m_ResourceName As String
        Private m_Assembly As Reflection.Assembly
        Private m_Parent As ReportDocument
        Private m_Definition As ReportDefinition
        Private m_DataDefinition As DataDefinition
        Private m_Subreports As Subreports
        Private m_Opened As New Dictionary(Of String, ReportDocument)(StringComparer.OrdinalIgnoreCase)
        Private m_Tables As New List(Of DataTable)
        Private m_ExportOptions As New CrystalDecisions.Shared.ExportOptions

        Public Overridable Property ResourceName() As String
            Get
                Return m_ResourceName
            End Get
            Set(ByVal Value As String)
                m_ResourceName = Value
            End Set
        End Property

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                If m_Definition Is Nothing Then Load()
                Return m_Definition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                If m_DataDefinition Is Nothing Then Load()
                Return m_DataDefinition
            End Get
        End Property

        Public ReadOnly Property Subreports() As Subreports
            Get
                If m_Subreports Is Nothing Then m_Subreports = New Subreports(Me)
                Return m_Subreports
            End Get
        End Property

        Public ReadOnly Property ExportOptions() As CrystalDecisions.Shared.ExportOptions
            Get
                Return m_ExportOptions
            End Get
        End Property

        ' The layout is looked up in the assembly of the report class (a subreport in that of its
        ' main report), by its exact resource name or a name ending in "." and it.
        Private Sub Load()
            Dim asm As Reflection.Assembly = If(m_Assembly, Me.GetType().Assembly)
            Dim found As String = Nothing
            For Each n As String In asm.GetManifestResourceNames()
                If String.Equals(n, ResourceName, StringComparison.OrdinalIgnoreCase) OrElse n.EndsWith("." & ResourceName, StringComparison.OrdinalIgnoreCase) Then found = n : Exit For
            Next
            If found Is Nothing Then Throw New IO.FileNotFoundException("Report layout not found: " & ResourceName)
            Dim doc As New XmlDocument
            Using s As IO.Stream = asm.GetManifestResourceStream(found)
                doc.Load(s)
            End Using
            m_Definition = New ReportDefinition(doc.DocumentElement)
            m_DataDefinition = New DataDefinition(doc.DocumentElement)
        End Sub

        ' A subreport is opened once and kept, so what is set on it stays for the export.
        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Dim sub1 As ReportDocument = Nothing
            If Not m_Opened.TryGetValue(subreportName, sub1) Then
                sub1 = New ReportDocument
                sub1.m_ResourceName = subreportName
                sub1.m_Assembly = If(m_Assembly, Me.GetType().Assembly)
                sub1.m_Parent = Me
                m_Opened.Add(subreportName, sub1)
            End If
            Return sub1
        End Function

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            m_Tables = New List(Of DataTable)
            m_Tables.Add(dataTable)
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            m_Tables = New List(Of DataTable)
            For Each t As DataTable In dataSet.Tables
                m_Tables.Add(t)
            Next
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            If Not DataDefinition.ParameterFields.Contains(name) Then Throw New ArgumentException("No parameter " & name & " in " & ResourceName)
            DataDefinition.ParameterFields(name).Value = val
        End Sub

        ''' <summary>
        ''' Only a PDF written to a disk file works in this stub; Crystal Reports' Export also
        ''' handles other formats and destinations.
        ''' </summary>
        Public Sub Export()
            If m_ExportOptions.ExportFormatType <> CrystalDecisions.Shared.ExportFormatType.PortableDocFormat OrElse _
               m_ExportOptions.ExportDestinationType <> CrystalDecisions.Shared.ExportDestinationType.DiskFile Then
                Throw New NotSupportedException("Only the PDF export to a disk file is at hand")
            End If
            PdfFile.Write(Render(), CType(m_ExportOptions.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions).DiskFileName)
        End Sub

        ' A table is found by name among the report's own data, else among its main report's; a
        ' report given one DataTable reads it whatever its name.
        Private Function FindTable(ByVal name As String) As DataTable
            For Each t As DataTable In m_Tables
                If String.Equals(t.TableName, name, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            If m_Tables.Count = 1 AndAlso m_Tables(0).DataSet Is Nothing Then Return m_Tables(0)
            If m_Parent IsNot Nothing Then Return m_Parent.FindTable(name)
            Return Nothing
        End Function

        ' Each section gives one line of its visible objects, or one per row of its table; a picture
        ' (a byte array field) or a subreport stands on its own.
        Friend Function Render() As List(Of Object)
            Dim items As New List(Of Object)
            For Each sec As Section In ReportDefinition.Sections
                If sec.SectionFormat.EnableSuppress Then Continue For
                If sec.TableName Is Nothing Then
                    RenderObjects(sec, Nothing, items)
                Else
                    Dim t As DataTable = FindTable(sec.TableName)
                    If t IsNot Nothing Then
                        For Each row As DataRow In t.Rows
                            RenderObjects(sec, row, items)
                        Next
                    End If
                End If
            Next
            Return items
        End Function

        Private Sub RenderObjects(ByVal sec As Section, ByVal row As DataRow, ByVal items As List(Of Object))
            Dim line As New List(Of String)
            For Each ro As ReportObject In sec.ReportObjects
                If ro.ObjectFormat.EnableSuppress Then Continue For
                Dim value As Object = Nothing
                If TypeOf ro Is TextObject Then
                    value = CType(ro, TextObject).Text
                ElseIf TypeOf ro Is FieldObject Then
                    value = FieldValue(CType(ro, FieldObject), row)
                ElseIf TypeOf ro Is SubreportObject Then
                    Flush(line, items)
                    items.AddRange(OpenSubreport(CType(ro, SubreportObject).SubreportName).Render())
                End If
                If TypeOf value Is Byte() Then
                    Flush(line, items)
                    items.Add(value)
                ElseIf value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso value.ToString.Length > 0 Then
                    If TypeOf value Is IFormattable AndAlso CType(ro, FieldObject).Format IsNot Nothing Then
                        line.Add(CType(value, IFormattable).ToString(CType(ro, FieldObject).Format, Nothing))
                    Else
                        line.Add(value.ToString)
                    End If
                End If
            Next
            Flush(line, items)
        End Sub

        Private Sub Flush(ByVal line As List(Of String), ByVal items As List(Of Object))
            If line.Count > 0 Then items.Add(String.Join("   ", line.ToArray))
            line.Clear()
        End Sub

        Private Function FieldValue(ByVal fld As FieldObject, ByVal row As DataRow) As Object
            If fld.Parameter IsNot Nothing Then Return DataDefinition.ParameterFields(fld.Parameter).Value
            If fld.SumOf IsNot Nothing Then
                Dim t As DataTable = FindTable(fld.SumOf)
                Dim total As Double = 0
                If t IsNot Nothing Then
                    For Each r As DataRow In t.Rows
                        If Not TypeOf r(fld.Column) Is DBNull Then total += CDbl(r(fld.Column))
                    Next
                End If
                Return total
            End If
            If row Is Nothing Then Return Nothing
            Return row(fld.Column)
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

    Public Class ReportDefinition
        Private m_Sections As New Sections
        Private m_Objects As New ReportObjects

        Friend Sub New(ByVal layout As XmlElement)
            For Each e As XmlElement In layout.SelectNodes("Section")
                Dim sec As New Section(e)
                m_Sections.Add(sec)
                For Each ro As ReportObject In sec.ReportObjects
                    m_Objects.Add(ro)
                Next
            Next
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return m_Sections
            End Get
        End Property

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return m_Objects
            End Get
        End Property
    End Class

    Public Class Sections
        Inherits KeyedCollection(Of String, Section)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(ByVal item As Section) As String
            Return item.Name
        End Function
    End Class

    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public Class Section
        Private m_Objects As New ReportObjects
        Private m_Format As New SectionFormat
        Private m_Name As String
        Friend TableName As String

        Friend Sub New(ByVal e As XmlElement)
            m_Name = e.GetAttribute("Name")
            If e.HasAttribute("Table") Then TableName = e.GetAttribute("Table")
            m_Format.EnableSuppress = e.GetAttribute("Suppress") = "true"
            For Each o As XmlElement In e.ChildNodes.OfType(Of XmlElement)()
                Dim ro As ReportObject
                Select Case o.Name
                    Case "Text"
                        ro = New TextObject With {.Text = o.InnerText}
                    Case "Field"
                        Dim fld As New FieldObject
                        If o.HasAttribute("Column") Then fld.Column = o.GetAttribute("Column")
                        If o.HasAttribute("Parameter") Then fld.Parameter = o.GetAttribute("Parameter")
                        If o.HasAttribute("SumOf") Then fld.SumOf = o.GetAttribute("SumOf")
                        If o.HasAttribute("Format") Then fld.Format = o.GetAttribute("Format")
                        ro = fld
                    Case "Subreport"
                        ro = New SubreportObject With {.SubreportName = o.GetAttribute("Report")}
                    Case Else
                        Throw New FormatException("Unknown report object " & o.Name)
                End Select
                ro.Name = o.GetAttribute("Name")
                ro.ObjectFormat.EnableSuppress = o.GetAttribute("Suppress") = "true"
                m_Objects.Add(ro)
            Next
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return m_Objects
            End Get
        End Property

        Public ReadOnly Property SectionFormat() As SectionFormat
            Get
                Return m_Format
            End Get
        End Property
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public MustInherit Class ReportObject
        Private m_Format As New ObjectFormat
        Public Property Name As String
        Public ReadOnly Property ObjectFormat() As ObjectFormat
            Get
                Return m_Format
            End Get
        End Property
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String
    End Class

    ' Shows a column of the current row, the sum of a column of a table, or a parameter's value.
    Public Class FieldObject
        Inherits ReportObject
        Friend Column As String
        Friend Parameter As String
        Friend SumOf As String
        Friend Format As String
    End Class

    Public Class SubreportObject
        Inherits ReportObject
        Public Property SubreportName As String
    End Class

    Public Class Subreports
        Private m_Owner As ReportDocument
        Friend Sub New(ByVal owner As ReportDocument)
            m_Owner = owner
        End Sub
        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Return m_Owner.OpenSubreport(name)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Private m_Parameters As New ParameterFields
        Friend Sub New(ByVal layout As XmlElement)
            For Each e As XmlElement In layout.SelectNodes("Parameter")
                m_Parameters.Add(New ParameterField With {.Name = e.GetAttribute("Name")})
            Next
        End Sub
        Public ReadOnly Property ParameterFields() As ParameterFields
            Get
                Return m_Parameters
            End Get
        End Property
    End Class

    Public Class ParameterFields
        Inherits KeyedCollection(Of String, ParameterField)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(ByVal item As ParameterField) As String
            Return item.Name
        End Function
    End Class

    Public Class ParameterField
        Implements CrystalDecisions.Shared.IParameterField
        Public Property Name As String Implements CrystalDecisions.Shared.IParameterField.Name
        Public Property Value As Object
    End Class

End Namespace
