'''<summary>
'''The report class.
'''</summary>
Public Class CrPatientBill02
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    ''' <summary>
    ''' Same pattern as the other report class: a fixed name is returned, and assignments are
    ''' ignored because the setter body is empty.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Differs from CrPatientBill only in this literal, so this class loads a separate
            ' layout. The literal has to track that embedded file's name.
            Return "CrPatientBill02.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
    
    '''<summary>
    '''The first section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Uses the same index-to-name mapping as CrPatientBill, with index 0 as the first
            ' section. Changing one layout's section order would make same-named properties of the
            ' two classes point at different sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    '''<summary>
    '''The second section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1, read from the live ReportDefinition on every access with no caching.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    '''<summary>
    '''The third section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header block starts at index 2, matching the other class. Here too, the
            ' attributes list DesignerSerializationVisibility before Browsable, which makes no
            ' difference to their effect.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    '''<summary>
    '''The fourth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3. Position, not the name, decides which section is returned.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    '''<summary>
    '''The fifth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 holds suffix 11, the first of the 11-to-15 run that fills indexes 4 through
            ' 8.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    '''<summary>
    '''The sixth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 holds suffix 12. If the layout has fewer entries than an accessor's index,
            ' the failure shows up only when that accessor is read.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    '''<summary>
    '''The seventh section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 holds suffix 13.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    '''<summary>
    '''The eighth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 holds suffix 14.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    '''<summary>
    '''The ninth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 8 holds suffix 15, the end of the consecutive run.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    '''<summary>
    '''The tenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 matches suffix 9 only by chance, since suffix 8 follows at index 10.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    '''<summary>
    '''The eleventh section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 holds PageHeaderSection8, with the suffix running opposite to the position.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    '''<summary>
    '''The twelvth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 11 holds PageHeaderSection10, out of step with its neighbours 8 and 7.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    '''<summary>
    '''The thirth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 12 holds PageHeaderSection7.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    
    '''<summary>
    '''The fourth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 13 holds PageHeaderSection3, despite its low suffix.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    
    '''<summary>
    '''The fiveth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Ref2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Ref2 at index 14 lies within the page header block, located solely by position.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    
    '''<summary>
    '''The sixth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 15 begins the descending 6, 5, 4 run, which ends at index 17.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    
    '''<summary>
    '''The seventh-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 16 holds PageHeaderSection5.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    
    '''<summary>
    '''The eighth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property PageHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 17 holds PageHeaderSection4, the last page header before the group header at
            ' 18.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    
    '''<summary>
    '''The nighth-eenth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection1 at index 18 pairs with GroupFooterSection1 at index 26.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    
    '''<summary>
    '''The twentieth section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 at index 19 sits between the group header and the detail block.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-first section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail block covers indexes 20 to 25, and each DetailSectionN reads index N plus
            ' 19; for example, DetailSection1 maps to 20.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-second section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 reads index 21.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-third section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection3 reads index 22.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-four section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection4 reads index 23. An inserted detail section before it would shift
            ' every later index.
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-five section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection5 reads index 24.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property
    
    '''<summary>
    '''The twenty six section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property DetailSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection6 reads index 25, the last detail entry, just before the group footer.
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property
    
    '''<summary>
    '''The twenty seven section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupFooterSection1 reads index 26, with the six detail accessors and Section3
            ' between it and the group header at 18.
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-eight section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads index 27, after the group footer.
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property
    
    '''<summary>
    '''The twenty-nine section.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 28, so this layout also needs at least 29 sections for every
            ' accessor to work.
            Return Me.ReportDefinition.Sections(28)
        End Get
    End Property
    
    '''<summary>
    '''Gets the report parameter Pm_PatientPatientId.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Parameter_CrPatientBillItemrpt_Pm_PatientPatientId() As CrystalDecisions.Shared.IParameterField
        Get
            ' Reads parameter position 0. It shares the Pm_PatientPatientId name with position 1,
            ' so the two are distinguished only by index.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    '''<summary>
    '''Gets the report parameter Pm_PatientPatientId.
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.BrowsableAttribute(false)>  _
    Public ReadOnly Property Parameter_CrPatientBillSubrpt_Pm_PatientPatientId() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter position 1 is an entry distinct from position 0, so each needs its own
            ' value.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
