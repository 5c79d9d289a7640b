'''<summary>
'''The report class.
'''</summary>
Public Class CrPatientBill
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    ''' <summary>
    ''' Overrides the base report's lookup name with a constant, and the setter discards whatever is
    ''' assigned, so reading the property returns the same name no matter what was set earlier.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' This literal must match the name of the embedded report layout. If the .rpt file is
            ' renamed and this string is not, the class points at a name that no longer exists.
            Return "CrPatientBill.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
    
    '''<summary>
    '''The first section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are fetched by their zero-based position, not by name, so index 0 is the
            ' first section of the layout. Each read goes to the live ReportDefinition and nothing
            ' is cached here.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    '''<summary>
    '''The second section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1 gives the second section. If a section is inserted or removed before it in
            ' the layout, this property quietly returns a different section and no compile error
            ' appears.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    '''<summary>
    '''The third section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header accessors start here at index 2. Their numeric suffixes do not
            ' follow index order; for example, PageHeaderSection11 comes right after
            ' PageHeaderSection2.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    '''<summary>
    '''The fourth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3. The attributes on these accessors hide them from property grids and from
            ' designer serialization, so they are reached only from code.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    '''<summary>
    '''The fifth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection11 reads position 4, the fifth section. The suffix 11 has no
            ' relation to that position, so map to the layout by index rather than by name.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    '''<summary>
    '''The sixth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 5. Each getter runs only when read, so a layout with fewer sections than an
            ' accessor's index makes that accessor fail when read rather than when the report is
            ' created.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    '''<summary>
    '''The seventh section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 6 holds suffix 13, continuing the run of suffixes 11 through 15 that
            ' occupies indexes 4 through 8.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    '''<summary>
    '''The eighth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 7 holds PageHeaderSection14, the fourth member of that consecutively
            ' numbered run starting at index 4.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    '''<summary>
    '''The ninth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 8 ends the 11-to-15 run. The next accessor jumps back to suffix 9, so a
            ' suffix cannot predict the index of its neighbours.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    '''<summary>
    '''The tenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection9 happens to sit at index 9, but the match is incidental:
            ' PageHeaderSection8 follows at index 10, so the suffixes count downward here.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    '''<summary>
    '''The eleventh section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 returns PageHeaderSection8, one position after PageHeaderSection9. This
            ' shows the suffixes running against the layout order.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    '''<summary>
    '''The twelvth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 11 holds PageHeaderSection10, which breaks the descending 9, 8 pattern. The
            ' pattern then resumes with 7 at index 12.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    '''<summary>
    '''The thirth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 12 holds PageHeaderSection7. The page header block spans positions 2 through
            ' 17, with Ref2 taking position 14 inside it.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    
    '''<summary>
    '''The fourth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection3 reads index 13, even though its suffix is lower than those of
            ' most page headers placed before it.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    
    '''<summary>
    '''The fiveth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Ref2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Ref2 at index 14 sits inside the page header block, and only its position ties it to
            ' the layout. Reordering sections in the report changes what it returns.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    
    '''<summary>
    '''The sixth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 15 holds PageHeaderSection6. From here to index 17 the suffixes run 6, 5, 4,
            ' dropping by one per position.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    
    '''<summary>
    '''The seventh-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 16 holds PageHeaderSection5, the middle of the descending 6, 5, 4 run.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    
    '''<summary>
    '''The eighth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 17 holds PageHeaderSection4, the last page header accessor. The next index is
            ' the group header.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    
    '''<summary>
    '''The nighth-eenth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection1 at index 18 is the only group header accessor.
            ' GroupFooterSection1 at index 26 is its counterpart, and the detail accessors lie
            ' between them.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    
    '''<summary>
    '''The twentieth section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 at index 19 falls between the group header and the first detail section,
            ' and its name gives no hint of that position.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-first section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail accessors occupy indexes 20 through 25, with suffixes 1 through 6 in
            ' step. DetailSectionN therefore reads index N plus 19; for example, DetailSection1
            ' maps to 20.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-second section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 reads index 21, which is 2 plus 19 under the detail offset.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-third section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection3 reads index 22, which is 3 plus 19.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-four section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection4 reads index 23. Adding a detail section before it in the layout would
            ' shift this accessor and every later one by one.
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-five section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection5 reads index 24, which is 5 plus 19.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property
    
    '''<summary>
    '''The twenty six section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection6 reads index 25, the last detail position, immediately before the
            ' group footer at 26.
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property
    
    '''<summary>
    '''The twenty seven section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupFooterSection1 reads index 26. The six detail accessors and Section3 lie
            ' between it and GroupHeaderSection1 at 18.
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-eight section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 at index 27 follows the group footer, and together with Section5 it fills
            ' the last two positions.
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-nine section.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 28, the highest index used here, so the layout must provide at
            ' least 29 sections for every accessor to resolve.
            Return Me.ReportDefinition.Sections(28)
        End Get
    End Property
    
    '''<summary>
    '''Gets the report parameter Pm_PatientPatientId.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CrPatientBillItemrpt_Pm_PatientPatientId() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are also fetched by position, here from DataDefinition.ParameterFields.
            ' Index 0 and index 1 in the next accessor both carry the Pm_PatientPatientId name, so
            ' only position tells them apart.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    '''<summary>
    '''Gets the report parameter Pm_PatientPatientId.
    '''</summary>
    <System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CrPatientBillSubrpt_Pm_PatientPatientId() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 1 is a separate entry from index 0, so a value given through one accessor's
            ' field does not reach the other. Each of the two must be given its value separately.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
