' Defines a strongly typed Crystal report that loads an embedded .rpt resource and gives named
' access to its sections and parameter fields. Each accessor reads one fixed position in the
' report or data definition, so the names stay correct only while the .rpt keeps the same order.
' Every writable property ignores assignments and always returns its fixed value.
Imports System.ComponentModel

Public Class Rep_Equipment_Statistic
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the file name alone, and FullResourceName below adds the root namespace in
            ' front of it.
            Return "Rep_Equipment_Statistic.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at true, and the setter discards any other value.
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' The root namespace plus the .rpt file name, which must match the name of the
            ' embedded resource.
            Return "Winscale_Report.Rep_Equipment_Statistic.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and left out of designer-generated code, so the section is
    ''' only read at run time.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are read by position, so index 0 is whichever section comes first in the
            ' .rpt definition.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the fifth section, the last one this class exposes.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameter accessors also read by position, so this one returns whatever parameter sits first
    ''' in the .rpt.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
 Public ReadOnly Property Parameter_pDatumVon() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_pDatumBis() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 1 is the second parameter and pairs with the date at index 0.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_iHeaderText() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 2 is the third parameter, and it is the last one this class exposes.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
End Class
