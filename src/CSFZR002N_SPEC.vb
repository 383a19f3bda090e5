''' <summary>
''' Exposes the Crystal Reports layout embedded as CSFZR002N_SPEC.rpt through a ReportClass, with
''' named accessors for its eight sections and six prompted parameters. Each getter indexes the base
''' class's ReportDefinition.Sections or DataDefinition.ParameterFields at a fixed position, returns
''' what it finds and keeps no state. The layout is flatter than the CSFZR002M reports, with one
''' group header and one group footer. Its indices therefore differ from theirs even where the
''' property names are the same.
''' </summary>
Public Class CSFZR002N_SPEC
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Must equal the name of the embedded .rpt resource that ReportClass loads. The empty setter
    ''' discards any value assigned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSFZR002N_SPEC.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Like every accessor here, this is hidden from the property grid by Browsable(False) and from
    ''' designer serialization by the Hidden setting.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections run from index 0 to 7 with one accessor per index, and the layout must keep
            ' that order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection4 is at index 2, the slot PageHeaderSection3 holds in the CSFZR002M
            ' reports. The same position carries a different name here.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at 4 here, not 6 as in the CSFZR002M reports, because only one
            ' group header comes before it.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The single group footer at 5 pairs with GroupHeaderSection1 at 3 around the detail
            ' section.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the last section, and TSection2 comes after the report footer at 6.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property


    '<remarks>The following fields listed here are prompted fields</remarks>

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BDate() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are read by position: BDate 0, EDate 1, ORDERBY 2, TFSNOFROM 3, TFSNOTO
            ' 4, TFSType 5.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EDate() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ORDERBY() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TFSNOFROM() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' TFSNOFROM and TFSNOTO sit next to each other at 3 and 4. If the layout swaps them, a
            ' value set through one property reaches the other parameter.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TFSNOTO() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TFSType() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' TFSType is at index 5 here but at 2 in the CSFZR002M reports. Code that sets
            ' parameters on several report classes must go through each class's own property
            ' rather than a shared index.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class
