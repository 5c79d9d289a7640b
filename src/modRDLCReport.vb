''' <summary>
''' Seeds fixed report layouts into MstReportConfiguration, MstReportConfigurationSub and
''' MstReportConfigurationGroup, keying each layout by a family base number plus a format number.
''' ImportReport loops over the requested format numbers. For each one, only the block whose RType
''' and DorS pair matches acts, and inside it only the sub-block whose i test matches. That
''' sub-block looks its key up first. When no row comes back, it writes a header row, its column
''' rows and any group rows, then records the format number in a comma list. Existing keys are
''' skipped through GoTo labels that sit before the next key increment, and a closing message box
''' reports the list.
''' </summary>
Module modRDLCReport
    ''' <summary>
    ''' Writes layouts for report family RType (CLR, CMR, PTR, PRF or REF in the blocks below) and
    ''' detail/summary code DorS ('DTL' or 'SMR') for every format number from FFormat to TFormat
    ''' inclusive. Nothing is returned; the results go to the database and to a message box. When
    ''' FFormat is greater than TFormat the loop body never runs, SfinalStr stays empty and the
    ''' caller sees only the not-imported message. A format number that no sub-block tests for, such
    ''' as 6 for CLR DTL, writes nothing and is left out of the message.
    ''' </summary>
    Public Sub ImportReport(ByVal RType As String, ByVal DorS As String, ByVal FFormat As Integer, ByVal TFormat As Integer)
        ' Collects the format numbers actually written during this call, comma-separated in loop
        ' order. It stays empty when every requested layout already exists or nothing matched, and
        ' that empty value is what selects the not-imported message after the loop.
        Dim SfinalStr As String = ""

        ' Each pass handles one format number i. The family blocks below test distinct RType/DorS
        ' pairs, so at most one block acts per pass and at most one layout is written for each i.
        ' The labels between blocks let control fall through to the later pair tests, which then
        ' fail for the same arguments.
        For i As Integer = FFormat To TFormat
            ' Collection detail layouts: format numbers 1 to 5 map to keys 100101 to 100105. Both
            ' string comparisons are evaluated because And does not short-circuit; neither
            ' comparison has side effects, so the result is the same as a short-circuit test.
            If RType = "CLR" And DorS = "DTL" Then
                ' The initializer runs every time the For loop enters this block, so the key
                ' restarts at 100100 on each pass instead of carrying the previous pass's value.
                ' That reset is what makes format n land on 100100 + n on every pass of the loop.
                Dim CdReportConfiguration As Integer = 100100

                ' Every sub-block is preceded by exactly one increment, so reaching the test for
                ' format n takes n increments: format 1 uses 100101, and format 3 passes three
                ' increments and uses 100103. The increments run whether or not their sub-block
                ' acts, so a key depends only on its position in the chain, not on which earlier
                ' formats were imported or skipped.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Only a pass with i = 1 writes key 100101; on other passes control drops past
                ' this sub-block to the label and the next increment still runs.
                If i = 1 Then
                    ' Looks the target key up in the header table. The key is an Integer, so
                    ' concatenating it puts only digits into the SQL text; the same lookup shape
                    ' is used by every sub-block in the routine.
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    ' The empty Then and the first two empty ElseIf branches mean no existing
                    ' header: a DBNull, Nothing or numeric 0 result all fall out of the If and on
                    ' to the inserts below. Any other result, which for this query is the key
                    ' itself when the row is present, reaches Else and leaves the stored layout
                    ' untouched.
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        ' Jumping to nxt1 skips the inserts and the SfinalStr append, so an
                        ' existing layout is never overwritten or partly duplicated and is not
                        ' reported as imported. The label sits before the next increment, which
                        ' keeps the following keys aligned with their format numbers.
                        GoTo nxt1
                    End If
                    ' Header row for the layout. Its Sr is 2 although the format number is 1, so
                    ' the Sr stored here is set per layout and is not taken from i. Letter 8.50 by
                    ' 11.00 with 0.14 for each margin leaves 8.50 − 0.14 − 0.14 = 8.22 between the
                    ' left and right margins. The trailing space inside the ReportName literal is
                    ' stored exactly as written.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','DTL',2,'Collection Report Referencewise Datewise ','Collection Report','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ' Statements run one call at a time in the order written: the header first,
                    ' then the Sub rows, then any Group row, all carrying the same key value.
                    ExecuteNonQuery(sql)

                    ' Sr 0 row: the MstPatient key with Length 0, Visible 'N' and Temp 'Y', and an
                    ' empty GroupBreak where the visible rows carry 'N'. Every layout this routine
                    ' writes opens with a hidden Sr 0 key row of this shape, drawn from the main
                    ' table that layout lists.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    ' Row counter column taken from TableName 'SrNo' rather than from a patient
                    ' table, 0.40 wide and right-aligned. Every layout written here carries one at
                    ' Sr 1 except PTR SMR formats 2 and 3.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Entry date shown with the custom pattern dd/MM/yyyy, day then month then
                    ' four-digit year, 1.00 wide and left-aligned, with no totals.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' CaseNo is labelled 'Lab No' in this layout; its Repeat flag is 'N' here,
                    ' while the matching row in the format 3 layout sets it to 'Y'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' The description sits inside a SQL string literal, so its apostrophe is
                    ' doubled: 'Patient''s Name' stores Patient's Name. Any new description, name
                    ' or title containing an apostrophe needs the same doubling, because every
                    ' value is spliced straight into the statement text.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' From here to Sr 9 the amount columns carry 'Sum' in both GroupTotal and
                    ' LastTotal, while the descriptive columns above carry 'None'. The summary
                    ' layouts further down pair 'None' with 'Sum' instead.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10701','Payable Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','Advance','MPat1Advance10801','Paid Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Visible widths in this layout add up to 0.40 + 1.00 + 0.50 + 2.50 + 5 × 0.70
                    ' = 7.90, which is 0.32 inside the 8.22 between the Letter margins; widening
                    ' the columns by more than 0.32 in total takes them past that span.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','DueAmount','MPat1DueAmount10901','Due Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Group rows go to a separate table whose column list adds font and
                    ' header/footer fields to the Sub column set. This one, at GroupOrder 1, names
                    ' MstDoctor.DoctorName with a font name, size '9', the three style flags set
                    ' to 'Y' and colour #000000; all eight header and footer descriptions are
                    ' empty strings.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName00100','Doctor''s Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','Microsoft Sans Serif','9','Y','Y','Y','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    ' Records that format i was written: the first entry becomes '1', later ones
                    ' append with a comma, so formats 1 and 3 written in one call give '1,3'. The
                    ' append happens only after every insert of the sub-block has been issued.
                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Reached both after a full import and by the GoTo from an existing key, so the shared increment
' below runs exactly once either way.
nxt1:

                ' Second increment: key 100102, used by format 2.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 2 writes the same ten column rows as format 1 under key 100102, but no
                ' group row, and stores Sr 1 with the name 'Collection Report Datewise'.
                If i = 2 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt2
                    End If
                    ' Header Sr 1, without the trailing space that format 1's ReportName carries;
                    ' the title 'Collection Report' matches format 1's.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','DTL',1,'Collection Report Datewise','Collection Report','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' The rows from here on are literal copies of format 1's Sub rows with only
                    ' the key changed, so editing one copy leaves the copies in formats 1 and 4 as
                    ' they were.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10701','Payable Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','Advance','MPat1Advance10801','Paid Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' With no group insert, this layout ends at the Sr 9 Due Amount column; its
                    ' visible widths total 7.90, the same as format 1.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','DueAmount','MPat1DueAmount10901','Due Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100102; the GoTo lands here and falls into the next increment.
nxt2:
                ' Third increment: key 100103 for format 3.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 3 keeps the patient identity columns but replaces the five patient
                ' amounts with one TrnCharges cost column, and groups by MstCatagory.
                If i = 3 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt3
                    End If
                    ' Header Sr 4, with ReportName and ReportTitle both 'Collection Report
                    ' Testwise'.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','DTL',4,'Collection Report Testwise','Collection Report Testwise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' Sr 0 to 4 repeat the identity rows of format 1 except for the Repeat flag on
                    ' CaseNo.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Unlike the other collection layouts, this CaseNo row sets Repeat to 'Y'; its
                    ' remaining flags match format 1's CaseNo row.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','Y','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' The only amount column in this layout reads Cost from TrnCharges (short name
                    ' TChg1) with 'Sum' per group and at the end. Visible widths total 0.40 + 1.00
                    ' + 0.50 + 2.50 + 0.70 = 5.10.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'TrnCharges','TChg1','Cost','TChg1Cost10501','Test Charge','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Groups on MstCatagory.CatagoryName, shown as 'Profile Name'. The font name,
                    ' size and three style flags are empty strings here and only FColor is set,
                    ' whereas the doctor groups in formats 1 and 4 fill them all.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName00100','Profile Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','','','','','','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100103.
nxt3:

                ' Fourth increment: key 100104 for format 4.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 4 repeats format 1's ten column rows and its doctor group row value for
                ' value; only the key, the Sr value 3 and the ' 2' suffix on ReportName differ.
                If i = 4 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt4
                    End If
                    ' Header Sr 3; ReportTitle stays 'Collection Report', so formats 1, 2 and 4
                    ' share a title and are told apart only by ReportName and Sr.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','DTL',3,'Collection Report Referencewise Datewise 2','Collection Report','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10701','Payable Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','Advance','MPat1Advance10801','Paid Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','DueAmount','MPat1DueAmount10901','Due Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Same doctor group row as format 1, including its font name, size, style
                    ' flags and empty header and footer texts.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName00100','Doctor''s Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','Microsoft Sans Serif','9','Y','Y','Y','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100104.
nxt4:

                ' Fifth increment: key 100105 for format 5.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 5 writes the patient identity columns and patient Cost only, then groups
                ' by MstCollectionman.
                If i = 5 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt5
                    End If
                    ' Header Sr 5; here Sr and format number coincide, unlike formats 1 to 4 of
                    ' this family.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','DTL',5,'Collectionmanwise Report','Collectionmanwise Report','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' Sr 0 to 4 are the same literals as format 1's identity rows.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Cost is the last visible column, so the visible widths total 0.40 + 1.00 +
                    ' 0.50 + 2.50 + 0.70 = 5.10.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Group on MstCollectionman.CollectionmanName. Its TableShortName is 'MCol'
                    ' with no trailing digit, and the alias 'MColCollectionmanName00100' is built
                    ' from that short name; font fields are empty as in format 3.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstCollectionman','MCol','CollectionmanName','MColCollectionmanName00100','Collectionman Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','','','','','','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If

            End If
' Label after the collection detail block's End If. The GoTo from format 5's existence check jumps
' out of the block to here, which Visual Basic allows; every pass, whatever its RType, continues
' to the next pair test below.
nxt5:

            ' Collection summary layouts: formats 1 to 3 map to keys 100201 to 100203 through the
            ' same increment chain.
            If RType = "CLR" And DorS = "SMR" Then
                ' Reset to the family base on every pass, as in the detail block.
                Dim CdReportConfiguration As Integer = 100200

                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 1 summarises amounts by date, with no group row.
                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt6
                    End If
                    ' Header DetailSummary 'SMR', Sr 1, Letter size and the same 0.14 margins as
                    ' the detail layouts.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','SMR',1,'Collection Summary Datewise','Collection Summary Datewise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' Hidden Sr 0 key and Sr 1 counter rows match the detail layouts' first two
                    ' rows.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Hidden helper copy of EntDate: Temp 'Y', Length 0 and pattern yyyyMMdd, a
                    ' fixed-width digit string whose text order matches date order. It shares Sr 2
                    ' with the next row; the two are told apart by the alias ending 00 versus 01
                    ' and by the Temp flag.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10200','Patient Date','DateTime',0.00,0,'yyyyMMdd','Left',0,'None','None','N','N','Y','Y')"
                    ExecuteNonQuery(sql)

                    ' Visible twin of the helper row above, with Temp 'N', 1.00 wide and the slash
                    ' day/month/year pattern.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Summary amounts set GroupTotal to 'None' and LastTotal to 'Sum', unlike the
                    ' detail layouts' 'Sum'/'Sum' pairing, and each is 1.00 wide instead of 0.70.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','Cost','MPat1Cost10301','Patient Charges','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','Discount','MPat1Discount10401','Discount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10501','Payable Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Advance','MPat1Advance10601','Paid Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Visible widths here total 0.40 + 1.00 + 5 × 1.00 = 6.40; the hidden helper
                    ' row contributes 0.00.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','DueAmount','MPat1DueAmount10701','Due Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100201.
nxt6:

                ' Second increment: key 100202 for format 2.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 2 lists MstCatagory names against TrnCharges cost.
                If i = 2 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt7
                    End If
                    ' Header Sr 3 'Collection Summary Testwise'; across this family the Sr values
                    ' run 1, 3, 2 for formats 1, 2, 3, so Sr order and format order differ.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','SMR',3,'Collection Summary Testwise','Collection Summary Testwise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' The key and counter rows repeat format 1's.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Profile name at 3.00, the widest column of this layout; visible widths total
                    ' 0.40 + 3.00 + 0.70 = 4.10.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName10201','Profile Name','Text',3.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' TrnCharges cost with 'None'/'Sum' totals like the other summary amounts, but
                    ' 0.70 wide rather than 1.00.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'TrnCharges','TChg1','Cost','TChg1Cost10301','Test Charge','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100202.
nxt7:

                ' Third increment: key 100203 for format 3.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 3 lists doctors against patient amounts.
                If i = 3 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt8
                    End If
                    ' Header Sr 2 'Collection Summary Referencewise'.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CLR','SMR',2,'Collection Summary Referencewise','Collection Summary Referencewise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' The key and counter rows repeat format 1's.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Doctor name is an ordinary Sub column here at Sr 2, 2.50 wide, with
                    ' GroupOrder 0, and this layout writes no MstReportConfigurationGroup row at
                    ' all.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName10201','Doctor''s Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Amount order differs from format 1: Advance, DueAmount, Cost, Discount,
                    ' PayableAmount at Sr 3 to 7. Each alias carries its own Sr digits, so
                    ' 'MPat1Advance10301' here against 'MPat1Advance10601' in format 1.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','Advance','MPat1Advance10301','Paid Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','DueAmount','MPat1DueAmount10401','Due Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Visible widths total 0.40 + 2.50 + 5 × 1.00 = 7.90, within the 8.22 between
                    ' the Letter margins.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10701','Payable Amount','Decimal',1.00,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
            End If
' Label after the collection summary block; format 3's GoTo lands here from inside it.
nxt8:

            'Commision
            If RType = "CMR" And DorS = "DTL" Then
                ' Commission detail layouts use base 100300, so formats 1 to 3 become keys 100301
                ' to 100303.
                Dim CdReportConfiguration As Integer = 100300

                ' First increment: key 100301 for format 1.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 1 lists each patient with test name, test charge and commission, grouped
                ' by doctor.
                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt9
                    End If
                    ' Commission headers use PaperSize 'A4' at 8.27 by 11.69, leaving 8.27 − 0.14
                    ' − 0.14 = 7.99 between the side margins; this header stores Sr 3.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CMR','DTL',3,'Commission Report Reference+Testwise','Commission Report Reference+Testwise','Y','A4',0.14,0.14,0.14,0.14,8.27,11.69,'P')"
                    ExecuteNonQuery(sql)

                    ' The Sr 0 to 3 rows match the collection layouts' identity rows.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Patient name is 2.00 wide in the commission layouts against 2.50 in the
                    ' collection ones.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Test name from MstCatagory at 2.50 with Repeat 'Y'; the next two rows also
                    ' set Repeat 'Y', while the patient columns above keep 'N'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName10501','Test Name','Text',2.50,0,'','Left',0,'None','None','Y','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Test charge from TrnCharges, summed per group and at the end.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'TrnCharges','TChg1','Cost','TChg1Cost10601','Test Charge','Decimal',0.70,0,'','Right',0,'Sum','Sum','Y','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Commission column from TableName 'Commission' (short name Comm1). Its
                    ' AsFieldName is plain 'Commission' with no short-name prefix or digit suffix,
                    ' unlike the other aliases. Visible widths total 0.40 + 1.00 + 0.50 + 2.00 +
                    ' 2.50 + 0.70 + 0.60 = 7.70 of the 7.99 A4 span.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'Commission','Comm1','Commission','Commission','Commission','Decimal',0.60,0,'','Right',0,'Sum','Sum','Y','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Doctor group like the collection ones, but with FItalic 'N'; the bold and
                    ' underline flags stay 'Y'.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName00100','Doctor''s Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','Microsoft Sans Serif','9','Y','Y','N','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100301.
nxt9:

                ' Second increment: key 100302 for format 2.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 2 lists patient amounts, expenses and commission, with no group row.
                If i = 2 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt10
                    End If
                    ' Header Sr 1; ReportName 'Doctor Commission Report' while ReportTitle is
                    ' 'Commission Report'.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CMR','DTL',1,'Doctor Commission Report','Commission Report','Y','A4',0.14,0.14,0.14,0.14,8.27,11.69,'P')"
                    ExecuteNonQuery(sql)

                    ' The Sr 0 to 4 rows repeat format 1's identity rows.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Discount is the one amount here with GroupTotal 'None', keeping only the
                    ' final 'Sum'; Discount, Expenses and Commission are 0.60 wide, the other
                    ' amounts 0.70.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',0.60,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','Advance','MPat1Advance10701','Paid Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','DueAmount','MPat1DueAmount10801','Due Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Expenses read from MstPatient, summed per group and at the end.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','Expenses','MPat1Expenses10901','Expenses','Decimal',0.60,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Sr 10 is the highest Sr in this family. Visible widths total 0.40 + 1.00 +
                    ' 0.50 + 2.00 + 0.70 + 0.60 + 0.70 + 0.70 + 0.60 + 0.60 = 7.80, leaving 0.19
                    ' of the 7.99 A4 span.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",10,'Commission','Comm1','Commission','Commission','Commission','Decimal',0.60,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100302.
nxt10:

                ' Third increment: key 100303 for format 3.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 3 is format 2's column set with a doctor group row added.
                If i = 3 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt11
                    End If
                    ' Header Sr 2; ReportName says 'Doctorwise' while ReportTitle says
                    ' 'Referencewise'.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'CMR','DTL',2,'Doctor Commission Report Doctorwise','Commission Report Referencewise','Y','A4',0.14,0.14,0.14,0.14,8.27,11.69,'P')"
                    ExecuteNonQuery(sql)

                    ' The eleven Sub rows that follow repeat format 2's, Sr 0 to 10, value for
                    ' value.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Patient Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Patient Charges','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Discount','MPat1Discount10601','Discount','Decimal',0.60,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','Advance','MPat1Advance10701','Paid Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','DueAmount','MPat1DueAmount10801','Due Amount','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','Expenses','MPat1Expenses10901','Expenses','Decimal',0.60,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",10,'Commission','Comm1','Commission','Commission','Commission','Decimal',0.60,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Adds the doctor group, with the same font values as format 1's commission
                    ' group, after all eleven Sub rows; the columns still total 7.80.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName00100','Doctor''s Name','Text',0.00,0,'','Left',1,'None','None','N','N','Y','N','Microsoft Sans Serif','9','Y','Y','N','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If

                End If
            End If
' Label after the commission detail block; format 3's GoTo lands here.
nxt11:

            If RType = "CMR" And DorS = "SMR" Then
                Dim CdReportConfiguration As Integer = 100400

            End If

            'Patient Report
            If RType = "PTR" And DorS = "DTL" Then
                ' Patient detail uses base 100500 and has a sub-block only for format 1 (key
                ' 100501), so any other i writes nothing for this pair.
                Dim CdReportConfiguration As Integer = 100500

                ' Single increment: key 100501.
                CdReportConfiguration = CdReportConfiguration + 1

                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt12
                    End If
                    ' Header 'Patient Report', Sr 1, Letter size.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'PTR','DTL',1,'Patient Report','Patient Report','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    'MstPatient 
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' EntDate is labelled just 'Date' in this layout.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate10201','Date','DateTime',1.00,0,'dd/MM/yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','Lab No','Integer',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','PatientName','MPat1PatientName10401','Patient''s Name','Text',2.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Gender shown as 'Sex' at 0.20, the narrowest visible column this routine
                    ' writes apart from the 0.10 Space column.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Gender','MPat1Gender10501','Sex','Text',0.20,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Age is typed Decimal and right-aligned like the amounts, but carries 'None'
                    ' totals.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','Age','MPat1Age10601','Age','Decimal',0.50,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Amounts from Sr 7 to 11 use 'None' per group and 'Sum' at the end; this
                    ' layout writes no group row.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','Cost','MPat1Cost10701','Patient Charges','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",8,'MstPatient','MPat1','Discount','MPat1Discount10801','Discount','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",9,'MstPatient','MPat1','PayableAmount','MPat1PayableAmount10901','Payable Amount','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",10,'MstPatient','MPat1','Advance','MPat1Advance11001','Paid Amount','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Sr 11 is the last column, and its alias 'MPat1DueAmount11101' carries the
                    ' two-digit 11. Visible widths total 0.40 + 1.00 + 0.50 + 2.00 + 0.20 + 0.50 +
                    ' 5 × 0.70 = 8.10 of the 8.22 between the Letter margins.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",11,'MstPatient','MPat1','DueAmount','MPat1DueAmount11101','Due Amount','Decimal',0.70,0,'','Right',0,'None','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
            End If
' Label after the patient detail block; format 1's GoTo lands here.
nxt12:

            'Patient Summary
            If RType = "PTR" And DorS = "SMR" Then
                ' Patient summary layouts: base 100600, formats 1 to 3 give keys 100601 to 100603.
                Dim CdReportConfiguration As Integer = 100600

                ' First increment: key 100601 for format 1.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 1 summarises patients per date inside month groups.
                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt13
                    End If

                    ' Header 'Monthly Summary Datewise', Sr 1.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'PTR','SMR',1,'Monthly Summary Datewise','Monthly Summary Datewise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' Hidden key and counter rows as in the other layouts.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Column from TableName 'Space' with an empty Description and 0.10 width,
                    ' placed between the counter and the date.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'Space','Spac1','Space','Spac1Space10201','','Text',0.10,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Hidden yyyyMMdd helper for EntDate sharing Sr 3 with the visible row below,
                    ' told apart by the 00/01 alias ending and the Temp flag.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','EntDate','MPat1EntDate10300','Patient Date','DateTime',0.00,0,'yyyyMMdd','Left',0,'None','None','N','N','Y','Y')"
                    ExecuteNonQuery(sql)

                    ' Visible date uses dd-MM-yyyy with dashes, unlike the slash form in the
                    ' detail layouts.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','EntDate','MPat1EntDate10301','Patient Date','DateTime',1.00,0,'dd-MM-yyyy','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Three rows read MstPatient.CaseNo with Format 'Min', 'Max' and 'Count' in
                    ' place of a display pattern; this first one is described as 'Lab No'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','CaseNo','MPat1CaseNo10401','Lab No','Integer',1.30,0,'Min','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Format 'Max' on the same CaseNo field, described as 'To Receipt No.'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','CaseNo','MPat1CaseNo10501','To Receipt No.','Integer',1.30,0,'Max','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Format 'Count' on CaseNo, labelled 'No. Of Patients', is the only one of the
                    ' three with 'Sum' totals; the Min and Max columns carry 'None'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstPatient','MPat1','CaseNo','MPat1CaseNo10601','No. Of Patients','Integer',1.30,0,'Count','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Cost labelled 'Amount' at 1.50. Visible widths total 0.40 + 0.10 + 1.00 + 3
                    ' × 1.30 + 1.50 = 6.90.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstPatient','MPat1','Cost','MPat1Cost10701','Amount','Decimal',1.50,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Outer group, GroupOrder 1, on EntDate with pattern yyyyMM and Visible 'N'.
                    ' The year is part of that string, so the same month in two different years
                    ' yields two different values, which the MMMM pattern alone would not.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstPatient','MPat1','EntDate','MPat1EntDate00100','Patient Date','DateTime',0.00,0,'yyyyMM','Left',1,'None','None','N','N','N','N','','','','','','#000000','','','','','','','','')"
                    ExecuteNonQuery(sql)

                    ' Inner group, GroupOrder 2, on EntDate with pattern MMMM (the full month
                    ' name), Visible 'Y', font size '9.75' and P1HeaderDescription 'Month : '; its
                    ' alias ends 00200 where the outer one ends 00100.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','EntDate','MPat1EntDate00200','Patient Date','DateTime',0.00,0,'MMMM','Left',2,'None','None','N','N','Y','N','Microsoft Sans Serif','9.75','Y','N','N','#000000','Month : ','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100601.
nxt13:

                ' Second increment: key 100602 for format 2.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 2 summarises patients per month inside a year group, with no SrNo counter
                ' column.
                If i = 2 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt14
                    End If

                    ' Header 'Yearly Summary Monthwise', Sr 2.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'PTR','SMR',2,'Yearly Summary Monthwise','Yearly Summary Monthwise','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    ' Hidden helper for EntDate with pattern MM, the two-digit month number,
                    ' sharing Sr 1 with the MMMM month-name row below.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'MstPatient','MPat1','EntDate','MPat1EntDate10100','Month','DateTime',0.00,0,'MM','Left',0,'None','None','N','N','Y','Y')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'MstPatient','MPat1','EntDate','MPat1EntDate10101','Month','DateTime',1.00,0,'MMMM','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' From and To receipt columns use the 'Min' and 'Max' Format values on CaseNo,
                    ' as in format 1.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstPatient','MPat1','CaseNo','MPat1CaseNo10201','From Receipt No.','Integer',1.30,0,'Min','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstPatient','MPat1','CaseNo','MPat1CaseNo10301','To Receipt No.','Integer',1.30,0,'Max','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Count of CaseNo with 'Sum' totals, labelled 'No of Patients'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstPatient','MPat1','CaseNo','MPat1CaseNo10401','No of Patients','Integer',1.30,0,'Count','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Cost as 'Amount' at 1.30. Visible widths total 1.00 + 4 × 1.30 = 6.20.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstPatient','MPat1','Cost','MPat1Cost10501','Amount','Decimal',1.30,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Single visible group on EntDate with pattern yyyy and header text 'Year : ',
                    ' at GroupOrder 1.
                    sql = "Insert Into MstReportConfigurationGroup (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp,FName,FSize,FStyle,FUnderLine,FItalic,FColor,P1HeaderDescription,P2HeaderDescription,S1HeaderDescription,S2HeaderDescription,P1FooterDescription,P2FooterDescription,S1FooterDescription,S2FooterDescription) Values(" & CdReportConfiguration & ",1,'MstPatient','MPat1','EntDate','MPat1EntDate00100','Patient Date','DateTime',0.00,0,'yyyy','Left',1,'None','None','N','N','Y','N','Microsoft Sans Serif','9.75','Y','N','N','#000000','Year : ','','','','','','','')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
' Skip target for an existing 100602.
nxt14:

                ' Third increment: key 100603 for format 3.
                CdReportConfiguration = CdReportConfiguration + 1

                ' Format 3 counts tests per MstCatagory name and sums their TrnCharges cost, with
                ' no counter column and no group row.
                If i = 3 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt15
                    End If

                    ' Header 'Testwise Summary', Sr 3.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'PTR','SMR',3,'Testwise Summary','Testwise Summary','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' Hidden patient key row, as in every layout here.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstPatient','MPat1','PatientId','MPat1PatientId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    ' Test name at 3.50, the widest column written by this routine.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName10101','Test Name','Text',3.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Same CatagoryName field again, typed Text, with Format 'Count' and 'None'
                    ' totals, labelled 'Total Test'.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName10201','Total Test','Text',2.50,0,'Count','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' TrnCharges cost summed per group and at the end. Visible widths total 3.50 +
                    ' 2.50 + 0.70 = 6.70.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'TrnCharges','TChg1','Cost','TChg1Cost10301','Test Charge','Decimal',0.70,0,'','Right',0,'Sum','Sum','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
            End If
' Label after the patient summary block; format 3's GoTo lands here.
nxt15:

            'Profile Rate
            If RType = "PRF" And DorS = "DTL" Then
                ' Profile rate layout: base 100700, with a sub-block only for format 1 (key
                ' 100701).
                Dim CdReportConfiguration As Integer = 100700

                ' Single increment: key 100701.
                CdReportConfiguration = CdReportConfiguration + 1

                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt16
                    End If

                    ' Header ReportName 'Profile Rate Master' with ReportTitle 'Rate List', Sr 1.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'PRF','DTL',1,'Profile Rate Master','Rate List','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    ' The hidden Sr 0 key here is MstCatagory.CatagoryId rather than the patient
                    ' key; its Description text is 'PatientId' as in the patient layouts.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstCatagory','MCat1','CatagoryId','MCat1CatagoryId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    ' Counter row as in the other layouts.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstCatagory','MCat1','CatagoryName','MCat1CatagoryName10201','Profile Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstCatagory','MCat1','PrintingName','MCat1PrintingName10301','Printing Name','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Four MstCatagory amounts follow: Cost labelled 'Patient Charge', then
                    ' Expenses, LabCharge and UrgentCharge, all with 'None' totals.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstCatagory','MCat1','Cost','MCat1Cost10401','Patient Charge','Decimal',0.70,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",5,'MstCatagory','MCat1','Expenses','MCat1Expenses10501','Expenses','Decimal',0.70,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",6,'MstCatagory','MCat1','LabCharge','MCat1LabCharge10601','Lab Charge','Decimal',0.70,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Visible widths total 0.40 + 2.50 + 2.50 + 4 × 0.70 = 8.20, only 0.02 short
                    ' of the 8.22 between the Letter margins, so widening any column by more than
                    ' 0.02 takes the total past that span.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",7,'MstCatagory','MCat1','UrgentCharge','MCat1UrgentCharge10701','Urgent Charge','Decimal',0.70,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
            End If
' Label after the profile rate block; format 1's GoTo lands here.
nxt16:

            'Profile Summary
            If RType = "PRF" And DorS = "SMR" Then
                Dim CdReportConfiguration As Integer = 100800

            End If

            'Reference List 
            If RType = "REF" And DorS = "DTL" Then
                ' Reference list layout: base 100900, with a sub-block only for format 1 (key
                ' 100901).
                Dim CdReportConfiguration As Integer = 100900

                ' Single increment: key 100901.
                CdReportConfiguration = CdReportConfiguration + 1

                If i = 1 Then
                    sql = "Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
                    If IsDBNull(ExecuteScalar(sql)) = True Then
                    ElseIf ExecuteScalar(sql) Is Nothing = True Then
                    ElseIf ExecuteScalar(sql) = 0 Then
                    Else
                        GoTo nxt17
                    End If
                    ' Title text 'Reference Doctor''s List' doubles its apostrophe to stay inside
                    ' the SQL literal.
                    sql = "Insert Into MstReportConfiguration (CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft,MRight,MTop,MBottom,Width,Height,Orientation) Values(" & CdReportConfiguration & ",'REF','DTL',1,'Reference List','Reference Doctor''s List','Y','Letter',0.14,0.14,0.14,0.14,8.50,11.00,'P')"
                    ExecuteNonQuery(sql)

                    'MstDoctor 
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",0,'MstDoctor','MDoc1','DoctorId','MDoc1DoctorId00','PatientId','Integer',0.00,0,'','Right',0,'None','None','N','','N','Y')"
                    ExecuteNonQuery(sql)

                    ' Counter row as in the other layouts.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",1,'SrNo','SrNo1','SrNo','SrNo1SrNo10101','Sr','Integer',0.40,0,'','Right',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Doctor name at 3.32. Visible widths total 0.40 + 3.32 + 2.50 + 2.00 = 8.22,
                    ' exactly 8.50 − 0.14 − 0.14, so this layout fills the span between the Letter
                    ' margins with nothing to spare.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",2,'MstDoctor','MDoc1','DoctorName','MDoc1DoctorName10201','Name','Text',3.32,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",3,'MstDoctor','MDoc1','Degree','MDoc1Degree10301','Degree','Text',2.50,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    ' Mobile number typed Text and left-aligned rather than Integer.
                    sql = "Insert Into MstReportConfigurationSub (CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description,DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) Values(" & CdReportConfiguration & ",4,'MstDoctor','MDoc1','MobileNo','MDoc1MobileNo10401','Mobile No.','Text',2.00,0,'','Left',0,'None','None','N','N','Y','N')"
                    ExecuteNonQuery(sql)

                    If SfinalStr = "" Then
                        SfinalStr = i.ToString
                    Else
                        SfinalStr = SfinalStr & "," & i.ToString
                    End If
                End If
            End If
' Label after the reference block; format 1's GoTo lands here.
nxt17:

            'Reference Summary
            If RType = "REF" And DorS = "SMR" Then
                Dim CdReportConfiguration As Integer = 101000

            End If

        Next

        ' After the loop, an empty SfinalStr means nothing was written in this call, whether
        ' because every requested key already existed or because no sub-block matched.
        If SfinalStr = "" Then
            MsgBox("Report Not Imported ")
        Else
            ' Lists the written format numbers; for example, a call for formats 1 to 3 where
            ' format 2 already existed shows 'Report No 1,3 Imported '.
            MsgBox("Report No " & SfinalStr & " Imported ")
        End If
    End Sub
End Module
