' Gives the program a Crystal Reports document class for the CRSumarPodreviru report, derived from
' ReportClass. ResourceName, NewGenerator and FullResourceName return fixed values and ignore
' anything assigned, so the base class always works from the same embedded .rpt. The five Section
' properties expose the report's sections by their position in ReportDefinition.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper that loads CRSumarPodreviru.rpt, embedded as a resource in this assembly.
''' </summary>
Public Class CRSumarPodreviru
    Inherits ReportClass

    ''' <summary>
    ''' The empty constructor leaves all setup to ReportClass, driven by the fixed resource names.
    ''' </summary>
    Public Sub New()
    End Sub


    Public Overrides Property ResourceName() As String
        Get
            Return "CRSumarPodreviru.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; an assigned value is dropped like in the other overrides.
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
    ''' Has to match the manifest name of the embedded CRSumarPodreviru.rpt, made of the root
    ''' namespace Ryby17 and the file name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Ryby17.CRSumarPodreviru.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property


    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, so these read-only sections
    ''' are never written into form code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are taken by index, Section1 being Sections(0); a change to the section
            ' layout of the .rpt shifts this mapping.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
