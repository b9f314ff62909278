' Exposes the report layout stored as the embedded resource QPREPORT40.rpt as a typed ReportClass,
' so callers can create it with New and reach its seven sections by name instead of by index. Each
' section property reads ReportDefinition.Sections at a fixed position. The properties therefore
' stay correct only while the layout keeps its sections in this order: report header, page header,
' group header, detail, group footer, report footer and page footer.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Public Class QPREPORT40
   Inherits ReportClass

   Public Sub New()
      MyBase.New()
   End Sub

   ''' <summary>
   ''' The setter discards any value, so the report always loads from QPREPORT40.rpt whatever a
   ''' caller assigns.
   ''' </summary>
   Public Overrides Property ResourceName() As String
         Get
               Return "QPREPORT40.rpt"
         End Get
         Set(ByVal value As String)
               'do nothing
         End Set
   End Property

   ' Access a Section 
   <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property ReportHeaderSection1() As Section
         Get
               ' Index 0 is the first section of the layout. The attributes above keep these
               ' accessors out of the property grid and out of designer-generated code.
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
   Public ReadOnly Property GroupHeaderSection1() As Section
         Get
               Return Me.ReportDefinition.Sections(2)
         End Get
   End Property

   <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property DetailSection1() As Section
         Get
               Return Me.ReportDefinition.Sections(3)
         End Get
   End Property

   <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupFooterSection1() As Section
         Get
               Return Me.ReportDefinition.Sections(4)
         End Get
   End Property

   <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property ReportFooterSection1() As Section
         Get
               Return Me.ReportDefinition.Sections(5)
         End Get
   End Property

   <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property PageFooterSection1() As Section
         Get
               ' The page footer comes last, at index 6, after the report footer at index 5, so
               ' the index order is not the printed top-to-bottom order.
               Return Me.ReportDefinition.Sections(6)
         End Get
   End Property


End Class
