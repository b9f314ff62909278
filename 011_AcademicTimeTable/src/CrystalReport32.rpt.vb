' Binds the designed layout CrystalReport32.rpt to a typed ReportClass. It exposes its five
' sections by position; with no group sections, the detail section follows the page header
' directly at index 2.
Option Strict Off
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

Public Class CrystalReport32
    Inherits ReportClass

    ''' <summary>
    ''' ReportClass loads the embedded layout with this name, and assignments to it are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport32.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer-generated code, so the value is always read
    ''' from the loaded definition.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Indices follow the .rpt section order. Adding a group there would push detail and
            ' both footers to later positions.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
