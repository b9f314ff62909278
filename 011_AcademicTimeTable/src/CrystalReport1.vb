' Binds the report layout named CrystalReport1.rpt to a typed ReportClass and exposes its first
' five sections as properties. Each property is a fixed position in ReportDefinition.Sections. The
' resource name is constant, and assigning it does nothing.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrystalReport1
    Inherits ReportClass

    ''' <summary>
    ''' Names the .rpt layout this typed report loads. The empty setter keeps the name from being
    ''' redirected.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReport1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Sections are picked by position, not by name: TSection6 is index 0 and TSection1 is index 1,
    ''' so the number in a property name does not match its index. Reordering sections in the layout
    ''' changes what each property returns. These properties are hidden from the property grid and
    ''' not serialized by the designer.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 3 and 4 assume the layout has at least five sections.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
