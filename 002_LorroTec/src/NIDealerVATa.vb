' Binds the embedded Crystal report NIDealerVATa.rpt to a typed class, so callers can reach its
' sections and parameters by name rather than by position. The base ReportClass receives the
' report's resource names through fixed overrides, and every accessor below is a thin getter that
' indexes into ReportDefinition.Sections or DataDefinition.ParameterFields at the moment it is
' read. The class holds no state of its own, so the indices here and the layout of the .rpt must
' stay in step: reordering sections or parameters in the report changes what a getter returns
' without any compile error.
Imports CrystalDecisions.CrystalReports.Engine

Public Class NIDealerVATa
    Inherits ReportClass

    ''' <summary>
    ''' Adds nothing to the ReportClass constructor; everything specific to this report comes from
    ''' the overridden properties.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Returns the fixed file name of the report resource; the setter ignores its argument, so
    ''' assigning another name leaves this getter's result unchanged.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "NIDealerVATa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True for the base class to read; as with the other overrides, any value written to
    ''' it is dropped.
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
    ''' Puts the LorroTec prefix in front of the ResourceName value; the two are separate literals,
    ''' so renaming the report file means editing both.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "LorroTec.NIDealerVATa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) hides this accessor from the property grid, and the Hidden serialization
    ''' setting keeps the designer from writing it into generated code; every accessor in this class
    ''' carries the same pair.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Looked up on every read rather than stored, so it reflects the definition currently
            ' loaded; position 0 is the first entry of the section collection.
            Return Me.ReportDefinition.Sections(0)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(1)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Positions 2 and 3 belong to the two group-header accessors, in that order, ahead of
            ' the detail section at 4.
            Return Me.ReportDefinition.Sections(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(3)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(4)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Only one group-footer accessor follows the two group headers; from position 6 onward
            ' the getters are report footers and then the page footer.
            Return Me.ReportDefinition.Sections(5)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(6)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' The number in a section name does not give its position: ReportFooterSection10 reads
            ' index 7, while ReportFooterSection2 reads index 10 further down. Check the index in
            ' the getter, not the name, before relying on a section.
            Return Me.ReportDefinition.Sections(7)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(8)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(9)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Index 10 here, the reverse of ReportFooterSection10 above, which reads 7.
            Return Me.ReportDefinition.Sections(10)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(11)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(12)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(13)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(14)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(15)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Index 16 is the highest section position read, so the definition needs at least 17
            ' sections; on a report with fewer, reading this getter fails.
            Return Me.ReportDefinition.Sections(16)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FromDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Parameters are positional as well, indexed into DataDefinition.ParameterFields from
            ' 0; the getter returns the field object itself, and setting its current value is left
            ' to the caller.
            Return Me.DataDefinition.ParameterFields(0)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ToDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(1)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrencySymbol() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 2 is the last of the three consecutive positions at the start; the next getter
            ' reads 10.
            Return Me.DataDefinition.ParameterFields(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Vehicle_Sales_FromDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' The index goes from 2 to 10 here, so positions cannot be worked out from the order
            ' of the getters; each must match the field's real place in the report's parameter
            ' list.
            Return Me.DataDefinition.ParameterFields(10)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Vehicle_Sales_ToDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' One past the from-date at 10, keeping this pair in From then To order.
            Return Me.DataDefinition.ParameterFields(11)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_VehiclePurchasesECM_ToDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Here ToDate has the lower index, 15, and FromDate the higher, 16, the reverse of the
            ' pairs at 0/1 and 10/11, so code that sets date pairs by index arithmetic would mix
            ' them up.
            Return Me.DataDefinition.ParameterFields(15)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_VehiclePurchasesECM_FromDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 16 is the highest parameter position read, so the report needs at least 17
            ' parameter fields for this getter to succeed.
            Return Me.DataDefinition.ParameterFields(16)
      End Get
    End Property

End Class
