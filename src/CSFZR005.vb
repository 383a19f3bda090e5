''' <summary>
''' Wraps the Crystal Reports layout embedded as CSFZR005.rpt in a ReportClass, giving named access
''' to its fourteen sections and seven prompted parameters. Each getter reads the base class's
''' ReportDefinition.Sections or DataDefinition.ParameterFields at a fixed zero-based index and
''' returns the result, with no state or checks of its own. The sections nest four group levels
''' around a single detail section. The parameter list is longer and spelled differently from the
''' CSFZR002 reports, so none of their indices carry over. Any reordering in the layout has to be
''' matched here index by index.
''' </summary>
Public Class CSFZR005
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' ReportClass loads the layout from the embedded resource of this name. The setter ignores
    ''' assignments, so the name stays fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSFZR005.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The Browsable(False) and Hidden attributes, repeated on every accessor, keep these
    ''' properties out of the property grid and out of designer-written code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section indices run 0 through 13 with one accessor each, so the layout needs at
            ' least 14 sections.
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
    Public ReadOnly Property PageHeaderSection3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Unlike in the CSFZR002M reports, the group header names here follow position:
            ' GroupHeaderSection1 to GroupHeaderSection4 sit at 3 to 6.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Detail is at 7, the midpoint of the group structure, with four headers before it at
            ' 3 to 6 and four footers after it at 8 to 11.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Footers close in reverse, with GroupFooterSection4 first at 8 and
            ' GroupFooterSection1 last at 11. Footer n therefore mirrors header n around the
            ' detail section; for example, header 2 at 4 and footer 2 at 10 are each three places
            ' from 7.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The report footer sits at 12, after every group footer.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' TSection2 is last, at 13, while TSection3 is first, at 0.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property


    '<remarks>The following fields listed here are prompted fields</remarks>

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BALTYPE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are read by position: BALTYPE 0, BDATE 1, CDATE 2, EDATE 3, TFSNO 4,
            ' TFSTYPE 5, TYPE 6. The layout's parameter list must keep this order.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BDATE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' This report spells its parameters BDATE and EDATE, where the CSFZR002 classes use
            ' BDate and EDate. EDATE sits at 3 rather than 1 because CDATE comes between them.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CDATE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EDATE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TFSNO() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' TFSNO is a single parameter here, where CSFZR002N_SPEC has TFSNOFROM and TFSNOTO at
            ' 3 and 4.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TFSTYPE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' TFSTYPE is at 5, the same index as TFSType in CSFZR002N_SPEC, but the CSFZR002M
            ' reports put it at 2.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TYPE() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Index 6 is the highest parameter index used, so the layout must define at least
            ' seven prompted parameters.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

End Class
