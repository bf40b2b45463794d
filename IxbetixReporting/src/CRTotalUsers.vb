''' <summary>
''' Typed wrapper over the CRTotalUsers.rpt layout: the ReportClass base loads the layout named by
''' ResourceName, and each Section property reads one entry from the resulting ReportDefinition.
''' </summary>
Public Class CRTotalUsers
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ' Pass the report name to the base class.
    Public Overrides Property ResourceName() As String
        Get
            ' The base class finds the embedded layout by this name, so it has to match the .rpt
            ' resource exactly. The setter is empty, so the name cannot be redirected at run time.
            Return "CRTotalUsers.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing.
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and never written by designer serialization; the getter reads
    ''' the loaded layout on each call. Indexes are zero-based, so Section1 is Sections(0) and each
    ''' SectionN is index N - 1.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the fifth section, so the layout must hold at least five sections for
            ' every getter here to work.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
