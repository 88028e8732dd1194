' Wraps the embedded ProfitAndLossa.rpt Crystal report in a typed ReportClass so its sections and
' parameters can be reached by name. Fixed overrides hand the base class the report's file and
' namespace-qualified resource names; the remaining read-only properties look up entries in
' ReportDefinition.Sections and DataDefinition.ParameterFields by fixed index each time they are
' read. Nothing is cached in the class, so the correctness of every getter rests on the index
' matching the layout and parameter order saved in the .rpt file.
Imports CrystalDecisions.CrystalReports.Engine

Public Class ProfitAndLossa
    Inherits ReportClass

    ''' <summary>
    ''' Only runs the ReportClass constructor; the report-specific detail lives in the overrides
    ''' below.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Fixed file name of the report resource; the setter discards any value, so this always
    ''' returns the same literal.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ProfitAndLossa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Held at True for the base class to read; writes to it are ignored.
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
    ''' The LorroTec-qualified form of ResourceName; both literals have to change together if the
    ''' report file is renamed.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "LorroTec.ProfitAndLossa.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) with Hidden serialization keeps this accessor out of the property grid and
    ''' out of designer-generated code; every accessor in the class uses the same pair.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Read from the definition on each access, not stored; position 0 is the first section
            ' in the collection.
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
            ' One group header at 2 and one group footer at 4 surround the detail section at 3.
            Return Me.ReportDefinition.Sections(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(3)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(4)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Report footers take positions 5 to 9, but their name numbers are out of order:
            ' ReportFooterSection5 reads 6, ReportFooterSection2 reads 7, ReportFooterSection4
            ' reads 8 and ReportFooterSection3 reads 9.
            Return Me.ReportDefinition.Sections(5)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(6)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(7)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(8)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            Return Me.ReportDefinition.Sections(9)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
            ' Position 10 is the highest section index read, so the definition needs at least 11
            ' sections for this getter to work.
            Return Me.ReportDefinition.Sections(10)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FromDate() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Parameter lookup is positional, starting at 0; the getter returns the field object,
            ' and assigning its current value is up to the caller.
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
    Public ReadOnly Property Parameter_WarrantyProfit() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Two getters carry WarrantyProfit in their names: this one at index 2 and
            ' Parameter_ProfitAndLossSubrpt_WarrantyProfit at 10. They read different positions
            ' and so return different field objects.
            Return Me.DataDefinition.ParameterFields(2)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SIVTotal() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(3)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_StockCount() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(4)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrencySymbol() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 5 closes the run of consecutive positions 0 to 5; the next getter reads 8.
            Return Me.DataDefinition.ParameterFields(5)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ProfitAndLossSubrpt_WarrantySales() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' The index moves from 5 to 8 here; the getters with the ProfitAndLossSubrpt_ prefix
            ' take positions 8 to 11 in order, so their places cannot be worked out by counting
            ' the getters above.
            Return Me.DataDefinition.ParameterFields(8)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ProfitAndLossSubrpt_WarrantyPurchases() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(9)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ProfitAndLossSubrpt_WarrantyProfit() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            Return Me.DataDefinition.ParameterFields(10)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ProfitAndLossSubrpt_WarrantyProfitForCashBook() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 11 is the last of the ProfitAndLossSubrpt_ group; the next getter reads 14.
            Return Me.DataDefinition.ParameterFields(11)
      End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SIVTotalForEndDate_SIVTotal() As Global.CrystalDecisions.[Shared].IParameterField
      Get
            ' Index 14 is the highest parameter position read, so the report needs at least 15
            ' parameter fields; with fewer, reading this getter fails.
            Return Me.DataDefinition.ParameterFields(14)
      End Get
    End Property

End Class
