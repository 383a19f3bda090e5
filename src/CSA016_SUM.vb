'''<summary>
'''The report definition for the "CSA016_SUM" report.
'''</summary>
Public Class CSA016_SUM
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The getter returns a constant and the setter discards its value, so this class always loads
    ''' CSA016_SUM.rpt whatever a caller assigns.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' This must match the name of the embedded .rpt resource, since the report layout is
            ' looked up by it.
            Return "CSA016_SUM.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    

''' <summary>
''' These attributes hide the accessor from the property grid and stop the designer from serializing
''' it. Every accessor below carries the same pair.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property TSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Sections are read by position on each call, 0 through 6, with the same positions as the
        ' section accessors of CSA016. A change to the section order in the .rpt shifts what each
        ' property returns.
        Return Me.ReportDefinition.Sections(0)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(1)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(2)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(3)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property TSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Position 6 comes after the report footer at 5 and is the highest section position read
        ' here.
        Return Me.ReportDefinition.Sections(6)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_BDate() As CrystalDecisions.Shared.IParameterField
    Get
        ' Parameters are read by position: BDate at 0, EDate at 1, OPT1 to OPT3 at 5 to 7, and
        ' Status at 8. Positions 2 through 4 have no accessor in this class, so whatever fields
        ' sit there can only be reached through DataDefinition.ParameterFields directly.
        Return Me.DataDefinition.ParameterFields(0)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_EDate() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(1)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_OPT1() As CrystalDecisions.Shared.IParameterField
    Get
        ' For example, OPT1 reads ParameterFields(5) here but ParameterFields(3) in CSA016. Code
        ' that fills both reports must go through each class's properties and not copy indexes
        ' from one to the other.
        Return Me.DataDefinition.ParameterFields(5)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_OPT2() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(6)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_OPT3() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(7)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_Status() As CrystalDecisions.Shared.IParameterField
    Get
        ' Position 8 is the highest parameter position this class reads.
        Return Me.DataDefinition.ParameterFields(8)
    End Get
End Property

End Class
