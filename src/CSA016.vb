'''<summary>
'''The report definition for the "CSA016" report.
'''</summary>
Public Class CSA016
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The getter always returns the same fixed name and the setter body is empty, so assigning
    ''' ResourceName has no effect on which layout the report loads.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' This string has to match the name of the .rpt resource built into the assembly,
            ' because the layout is located by this name.
            Return "CSA016.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    

''' <summary>
''' Both attributes keep this accessor out of the property grid and out of designer-generated code,
''' so it is only read from code at run time; the same pair precedes every accessor in this class.
''' </summary>
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property TSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Every section accessor reads ReportDefinition.Sections by position on each call and
        ' stores nothing in this class. Positions 0 through 6 follow the section order in the
        ' layout, so adding or reordering sections in the .rpt changes which section each property
        ' returns.
        Return Me.ReportDefinition.Sections(0)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(1)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Position 2 lies between the page header at 1 and the detail at 3, and the group footer
        ' at 4 follows the detail, so the group header and footer sit on either side of the detail
        ' band.
        Return Me.ReportDefinition.Sections(2)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(3)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property TSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Position 6 comes after the report footer at 5 and is the highest section position this
        ' class reads.
        Return Me.ReportDefinition.Sections(6)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_BDate() As CrystalDecisions.Shared.IParameterField
    Get
        ' Parameter accessors index DataDefinition.ParameterFields by position, not by name, so
        ' the parameter order in the .rpt decides which field each one returns. Here BDate is at
        ' 0, Cust at 1, EDate at 2, OPT1 to OPT3 at 3 to 5, and Status at 6.
        Return Me.DataDefinition.ParameterFields(0)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_Cust() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(1)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_EDate() As CrystalDecisions.Shared.IParameterField
    Get
        ' EDate is at position 2 here because Cust takes position 1. In CSA016_SUM the same name
        ' is at position 1, so set values through each class's own accessor rather than reusing an
        ' index.
        Return Me.DataDefinition.ParameterFields(2)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_OPT1() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(3)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_OPT2() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(4)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_OPT3() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(5)
    End Get
End Property
<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
 System.ComponentModel.BrowsableAttribute(false)> _
Public ReadOnly Property Parameter_Status() As CrystalDecisions.Shared.IParameterField
    Get
        ' Position 6 is the highest parameter position read by this class.
        Return Me.DataDefinition.ParameterFields(6)
    End Get
End Property

End Class
