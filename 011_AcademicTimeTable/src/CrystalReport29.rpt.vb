' Binds the designed layout CrystalReport29.rpt to a typed ReportClass. It gives named, read-only
' access to its seven sections by position: report header, page header, a group header named with
' suffix 2, detail, the matching group footer, report footer and page footer.
Option Strict Off
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

Public Class CrystalReport29
    Inherits ReportClass

    ''' <summary>
    ''' ReportClass looks up the embedded layout by this name, and the empty setter keeps it from
    ''' being changed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport29.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and never serialized by the designer, because the value comes
    ''' straight from the report definition.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Positions mirror the section order saved in the .rpt file. A section inserted or
            ' removed there moves every following index, so all getters must be renumbered
            ' together.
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
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class
