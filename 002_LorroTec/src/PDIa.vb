' Gives typed access to the embedded PDIa.rpt Crystal report. Fixed resource-name overrides supply
' the report's file name to ReportClass, five getters return its sections by position, and eight
' return its parameter fields by position. Every getter reads the live definition on each call and
' keeps nothing, so the indices must follow the report's own section and parameter order.
Imports CrystalDecisions.CrystalReports.Engine

Public Class PDIa
    Inherits ReportClass

    ''' <summary>
    ''' Adds nothing to the ReportClass constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Fixed file name; the setter discards values, so this getter always gives the same string.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PDIa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Held at True for the base class; a value assigned to it is ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This literal and ResourceName's must both be changed if the .rpt file is renamed.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Carries the LorroTec prefix, matching the class's namespace.
            Return "LorroTec.PDIa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer code serialization, like every accessor
    ''' below.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(0)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' The 2 in the name is not the index: this reads position 1, directly after the report
            ' header at 0.
            Return Me.ReportDefinition.Sections(1)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' The detail section sits at position 2, between the page header and the report
            ' footer.
            Return Me.ReportDefinition.Sections(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(3)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Position 4 is the highest section index read, so the definition needs at least five
            ' sections for every getter here to work.
            Return Me.ReportDefinition.Sections(4)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DealerName() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Parameter positions run from 0 to 7 with no gaps, in the same order as these
            ' getters; DealerName is the first field of the report's parameter list.
            Return Me.DataDefinition.ParameterFields(0)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_StockNumber() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(1)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Registration() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Make() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Make at 3 and Model at 4 are adjacent, so swapping them in the report swaps what
            ' these two getters return.
            Return Me.DataDefinition.ParameterFields(3)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Model() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(4)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DOR() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Returns the field at position 5 as IParameterField; the kind of value it accepts is
            ' set in the .rpt, not in this class.
            Return Me.DataDefinition.ParameterFields(5)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ChassisNumber() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(6)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EngineNumber() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 7 is the highest parameter read, so the report needs at least eight parameter
            ' fields for this getter to succeed.
            Return Me.DataDefinition.ParameterFields(7)
      End Get
    End Property

End Class
