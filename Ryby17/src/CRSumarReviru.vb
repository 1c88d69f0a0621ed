' Exposes an embedded Crystal Reports layout as a typed ReportClass whose layout has one group.
' The name properties point the engine at the .rpt to load. Seven read-only properties return its
' sections by position, including the group header and footer. Because they are read by index,
' each property is only as correct as the section order stored in the .rpt.
Imports CrystalDecisions.CrystalReports.Engine

Public Class CRSumarReviru
    Inherits ReportClass

    ''' <summary>
    ''' An empty constructor; loading and binding of the layout are left to ReportClass.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Assignments are dropped, so this short .rpt name cannot be changed per instance.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CRSumarReviru.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always reports True; the setter ignores its value.
    ''' </summary>
    Public Overrides Property NewGenerator() As System.Boolean
        Get
            Return True
        End Get
        Set(ByVal value As System.Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must equal the assembly's embedded resource name for this .rpt, which includes the Ryby17
    ''' prefix.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Ryby17.CRSumarReviru.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) and Hidden serialization keep these accessors out of the designer's
    ''' property list and out of generated code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section stored in the layout.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The group header sits at index 2, between Section2 and Section3. After it, the property
    ''' numbers and the indexes drift apart: Section3 is index 3, but Section4 is index 5.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3 lies between the group header at 2 and the group footer at 4, so it is the
            ' band enclosed by the group.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 closes the group opened at index 2.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the seventh section, at index 6, so the layout must keep at least seven
            ' sections for every property here to resolve.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class
