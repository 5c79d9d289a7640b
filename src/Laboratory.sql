-- The program's starting database, in the form it had before DbStructure's first run: what
-- DbStructure reads or builds on but does not create. The Jet stand-in runs these lines when it
-- creates a new Laboratory.mdb.
Create Table MstVersion (AppVersion Integer)
Insert Into MstVersion (AppVersion) Values (0)
Create Table MstCmp (CdCmp Int, CmpNo Varchar(15))
Insert Into MstCmp (CdCmp, CmpNo) Values (1, '001')
Create Table MstSMS (AutoNo Counter)
Create Table TrnSMS (AutoNo Counter)
Create Table TrnCharges (AutoNo Counter)
Create Table MstReportConfigurationGroup (AutoNo Counter)
Create Table MstReportConfigurationSub (AutoNo Counter)
Create Table MstDoctor (DoctorId Int, DoctorName Varchar(100), ReferenceType Varchar(1), Commission Numeric(9,2), IsActive Bit)
Insert Into MstDoctor (DoctorId, DoctorName, ReferenceType, Commission, IsActive) Values (10, 'Self', 'O', 0, 1)
