'''<summary>
'''The report definition for the "CSR33" report.
'''</summary>
Public Class CSR33
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Assignments are discarded by the empty setter, so the report always loads the resource named
    ''' in the getter.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' The .rpt resource embedded in the assembly has to carry exactly this name for the
            ' layout to be found.
            Return "CSR33.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    

''' <summary>
''' The two attributes keep this accessor out of the property grid and out of designer
''' serialization, and every accessor below repeats them.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property TSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Each section property indexes ReportDefinition.Sections on every read, using positions 0
        ' to 10, the same ones as the section accessors of CSR32. Changing the section order in
        ' this .rpt affects only this class's results.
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
Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Group headers 1 to 3 sit at 2 to 4 in ascending order, just ahead of the detail at 5.
        Return Me.ReportDefinition.Sections(3)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Footers are numbered in reverse, 3 at 6, 2 at 7 and 1 at 8. Footer n lands at 9-n,
        ' mirroring header n at 1+n around the detail; for example, group 1 spans positions 2 and
        ' 8, outermost of the three.
        Return Me.ReportDefinition.Sections(6)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(7)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(8)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(9)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property TSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        ' Position 10 follows the report footer at 9 and is the highest section position this
        ' class reads.
        Return Me.ReportDefinition.Sections(10)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_endDate() As CrystalDecisions.Shared.IParameterField
    Get
        ' Parameters are looked up by position: endDate at 0, whCodeFrom at 1, whCodeTo at 2.
        ' These are the same positions CSR32 uses, but each class reads its own layout.
        Return Me.DataDefinition.ParameterFields(0)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_whCodeFrom() As CrystalDecisions.Shared.IParameterField
    Get
        Return Me.DataDefinition.ParameterFields(1)
    End Get
End Property
<System.ComponentModel.BrowsableAttribute(false), _
 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Parameter_whCodeTo() As CrystalDecisions.Shared.IParameterField
    Get
        ' Position 2 is the highest parameter position read here. The class only returns the field
        ' and applies no check between the two warehouse-code parameters.
        Return Me.DataDefinition.ParameterFields(2)
    End Get
End Property

End Class
