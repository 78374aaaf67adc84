-- The year database (solvelix<year>.mdb) that create_database makes, in Access SQL. Columns keep
-- the order the program reads them in by position, and test_structure adds [Events].[Group] to
-- [Timing], [Students].[Special Ed Needs] and [Users].[Email].

CREATE TABLE [Students] ([ID] COUNTER PRIMARY KEY, [Family name] TEXT(50), [First names] TEXT(50),
 [Preferred name] TEXT(30), [SMS Number] TEXT(10), [NSID] TEXT(10), [Yearlevel] TEXT(2), [Class] TEXT(8),
 [Gender] TEXT(10), [Date of Birth] TEXT(10), [Ethnicity] TEXT(50), [Address1] TEXT(50), [Address2] TEXT(50),
 [Address3] TEXT(50), [Address4] TEXT(50), [Postcode] TEXT(4), [Home phone] TEXT(30), [Cell phone] TEXT(30),
 [Email] TEXT(50), [Mailto] TEXT(60), [CG1Name] TEXT(50), [CG1Add1] TEXT(50), [CG1Add2] TEXT(50),
 [CG1Add3] TEXT(50), [CG1Add4] TEXT(50), [CG1Hphone] TEXT(30), [CG1Wphone] TEXT(30), [CG1Cphone] TEXT(30),
 [CG1Email] TEXT(50), [CG2Name] TEXT(50), [CG2Add1] TEXT(50), [CG2Add2] TEXT(50), [CG2Add3] TEXT(50),
 [CG2Add4] TEXT(50), [CG2Hphone] TEXT(30), [CG2Wphone] TEXT(30), [CG2Cphone] TEXT(30), [CG2Email] TEXT(50),
 [CGComments] MEMO, [Changed] YESNO, [Sensitive] MEMO, [Medical conditions] MEMO, [Doctor] MEMO,
 [Dentist] MEMO, [Medical notes] MEMO, [Tetanus date] TEXT(10), [Medical approvals] MEMO,
 [Community Services card] TEXT(30), [Medic Alert Number] TEXT(30), [General comments] MEMO,
 [Swim 50] YESNO, [Swim pool] YESNO, [Swim deep] YESNO, [Swim tread] YESNO, [Panadol] YESNO,
 [Emergency] YESNO, [Med costs] YESNO, [Publicity] YESNO, [HCPFrom] TEXT(10), [HCPTo] TEXT(10),
 [HCPCondition] MEMO, [HCPSymptoms] MEMO, [HCPExcluded] MEMO, [HCPDailycare] MEMO, [HCPKeyworker] TEXT(40),
 [HCPSpecialists] TEXT(40), [HCPHospital] TEXT(40), [HCPKeystaff] TEXT(40), [HCPTimetable] MEMO,
 [HCPEmergency] MEMO, [HCPAction] MEMO, [HCPContact] MEMO, [HCPCriticalinfo] MEMO, [HCPFollowup] MEMO,
 [HCPCopies] MEMO, [CG1Relationship] TEXT(30), [CG2Relationship] TEXT(30), [Form Teacher] TEXT(50),
 [Allergies] MEMO, [Medchanges] YESNO, [Sendhome] YESNO, [Diet] MEMO, [Medsapproved] MEMO, [Safety] MEMO,
 [Swim survive] YESNO, [Swim sea] YESNO, [Swim safe] YESNO, [CG1Medical] MEMO, [CG2Medical] MEMO,
 [Goals] MEMO, [Negatives] MEMO, [TComment] MEMO, [Photograph] TEXT(255), [Signature] TEXT(255),
 [Footprint] TEXT(255));

CREATE TABLE [Staff] ([ID] COUNTER PRIMARY KEY, [Family name] TEXT(60), [First names] TEXT(60),
 [Category] TEXT(30), [Code] TEXT(8), [Gender] TEXT(10), [Date of Birth] TEXT(10), [House] TEXT(20),
 [Address1] TEXT(60), [Address2] TEXT(60), [Address3] TEXT(60), [Address4] TEXT(60), [Home phone] TEXT(30),
 [Cell phone] TEXT(30), [School email] TEXT(50), [Home email] TEXT(50), [EM1Name] TEXT(60),
 [EM1Address] TEXT(80), [EM1Relationship] TEXT(30), [EM1Dayphone] TEXT(30), [EM1Evphone] TEXT(30),
 [EM1Cellphone] TEXT(30), [EM2Name] TEXT(60), [EM2Address] TEXT(80), [EM2Relationship] TEXT(30),
 [EM2Dayphone] TEXT(30), [EM2Evphone] TEXT(30), [EM2Cellphone] TEXT(30), [Doctor] TEXT(30),
 [CommunityCard] TEXT(20), [Medic Alert] TEXT(10), [Medical conditions] MEMO, [Medical notes] MEMO,
 [Majorinjuries] MEMO, [Allergies] MEMO, [Tetanus date] TEXT(10), [Diet requirements] MEMO,
 [Panadol] YESNO, [Swim200] YESNO, [Swimpool] YESNO, [Swimdeep] YESNO, [Swimtread] YESNO,
 [Swimfloat] YESNO, [Swimall] YESNO, [Swimsafety] YESNO, [Skills] MEMO, [License No] TEXT(10),
 [License Areas] MEMO, [License Issue date] TEXT(10), [License Expiry date] TEXT(10), [Veh1Make] TEXT(40),
 [Veh1Model] TEXT(40), [Veh1Colour] TEXT(40), [Veh1Reg] TEXT(6), [Veh2Make] TEXT(40), [Veh2Model] TEXT(40),
 [Veh2Colour] TEXT(40), [Veh2Reg] TEXT(6), [Position] TEXT(40), [Faculty] TEXT(40), [Departments] MEMO,
 [Qualifications] MEMO, [Changed] YESNO, [OrgContact] TEXT(30), [OrgFax] TEXT(20), [OrgRef1Name] TEXT(50),
 [OrgRef1Address] TEXT(80), [OrgRef1Phone] TEXT(30), [OrgRef2Name] TEXT(50), [OrgRef2Address] TEXT(80),
 [OrgRef2Phone] TEXT(30), [OrgRecommended] TEXT(30), [OrgCrit1] YESNO, [OrgCrit2] YESNO, [OrgCrit3] YESNO,
 [OrgCrit4] YESNO, [OrgCritText1] MEMO, [OrgCritText2] MEMO, [OrgCritText4] MEMO, [OrgQuals1] YESNO,
 [OrgQuals2] YESNO, [OrgQuals3] YESNO, [OrgSafety1] YESNO, [OrgSafety2] YESNO, [OrgSafety3] YESNO,
 [OrgSafety4] YESNO, [OrgSafety5] YESNO, [OrgFirstAid] YESNO, [OrgTransport] MEMO, [FACurrent] YESNO,
 [FAType] TEXT(25), [FAValidDate] TEXT(10), [FALapsedDate] TEXT(10), [FAComment] MEMO, [TRCurrent] YESNO,
 [TRComment] MEMO, [LSCurrent] YESNO, [LSType] TEXT(25), [LSValidDate] TEXT(10), [LSLapsedDate] TEXT(10),
 [LSComment] MEMO, [Role] MEMO, [Medications approved] MEMO, [Time] TEXT(15), [Photograph] TEXT(255),
 [Police vetted] YESNO, [Application date] TEXT(15), [Approval date] TEXT(15), [Expiry date] TEXT(15));

CREATE TABLE [Events] ([ID] COUNTER PRIMARY KEY, [Title] TEXT(60), [Category] TEXT(50), [Type] TEXT(30),
 [TIC] TEXT(40), [Location] TEXT(60), [Term] TEXT(10), [Startdate] TEXT(10), [Starttime] TEXT(10),
 [Enddate] TEXT(10), [Endtime] TEXT(10), [Rams_people] MEMO, [Adults] MEMO, [Cost] CURRENCY,
 [Financial] MEMO, [Transport] MEMO, [Accommodation] MEMO, [SAPS] MEMO, [Curriculum Areas] MEMO,
 [Documents] MEMO, [Goals] MEMO, [Strengths] MEMO, [Roles] MEMO, [Senior] MEMO, [Incidents] MEMO,
 [Event Planner] YESNO, [SOLVELIX] YESNO, [Previsit] YESNO, [Age range] TEXT(15), [Maxboys] LONG,
 [Maxgirls] LONG, [Adult-student] DOUBLE, [Leader-participant] DOUBLE, [Programme] MEMO,
 [Transport items] MEMO, [Accommodation items] MEMO, [Time Period] MEMO, [Contractor1] MEMO,
 [Staffing] MEMO, [Principal Approval] YESNO, [Week] MEMO, [Maxkids] MEMO, [School contact] MEMO,
 [Purpose] MEMO, [Hazards] MEMO, [Contractor2] MEMO, [Staff] MEMO, [Knowledge] MEMO, [Teachers] MEMO,
 [Kids] MEMO, [Volunteers] MEMO, [Nights] MEMO, [Tused] MEMO, [Distance] MEMO, [Costs] MEMO,
 [Outcomes] MEMO, [Items] MEMO, [RAMS_Equipment] MEMO, [RAMS_Environment] MEMO, [RAMS_Transport] MEMO,
 [Risks] MEMO, [Criticals] MEMO, [Docs1] MEMO, [Docs2] MEMO, [Competencies] MEMO, [Attributes] MEMO,
 [Hours] MEMO);

-- Slots 8 to 10 are read by position only, and no statement names them.
CREATE TABLE [Student Events] ([ID] COUNTER PRIMARY KEY, [Student SMS Number] TEXT(10), [Event ID] LONG,
 [Event Date] TEXT(10), [Event Title] TEXT(40), [Cost] CURRENCY, [Paid] YESNO, [Consent form] YESNO,
 [Slot8] TEXT(50), [Slot9] TEXT(50), [Slot10] TEXT(50), [Strengths] MEMO, [Roles] MEMO, [Helper] YESNO);

CREATE TABLE [Staff Events] ([ID] COUNTER PRIMARY KEY, [Staff ID] LONG, [Event ID] LONG,
 [Event Date] TEXT(10), [Event Title] TEXT(60), [Pending] LONG);

CREATE TABLE [Incidents] ([ID] COUNTER PRIMARY KEY, [Event ID] LONG, [Location] TEXT(30), [IDate] TEXT(10),
 [ITime] TEXT(10), [Severity] TEXT(20), [Types] MEMO, [Days lost] LONG, [Ended participation] YESNO,
 [Weather] MEMO, [Weather comment] TEXT(100), [Injury] MEMO, [Injury other] TEXT(30), [Event type] TEXT(60),
 [Activity] MEMO, [Activity other] TEXT(30), [In charge] TEXT(50), [Age] LONG, [Gender] TEXT(10),
 [Position] TEXT(50), [General comment] MEMO, [FUWho] TEXT(50), [FUAction] MEMO, [FUDate] TEXT(10),
 [FUResponsible] TEXT(30), [FUComment] MEMO);

CREATE TABLE [Student incidents] ([ID] COUNTER PRIMARY KEY, [Incident ID] LONG, [Student SMS] TEXT(10));

CREATE TABLE [Staff incidents] ([ID] COUNTER PRIMARY KEY, [Incident ID] LONG, [Staff ID] LONG);

CREATE TABLE [Appointments] ([ID] COUNTER PRIMARY KEY, [Appointment_date] TEXT(10), [Appointment_time] TEXT(8),
 [Student] TEXT(60), [Student_ID] LONG, [Date_made] TEXT(10), [Purpose] TEXT(40), [Notified] TEXT(20),
 [Before] MEMO, [Before_complete] YESNO, [Details] MEMO, [After] MEMO, [After_date] TEXT(10),
 [After_complete] YESNO, [User] TEXT(50));

CREATE TABLE [Documents] ([ID] COUNTER PRIMARY KEY, [Title] TEXT(50), [Type] TEXT(12), [Contents] MEMO,
 [Logo] TEXT(60), [Position] TEXT(5), [Width] TEXT(5), [Height] TEXT(5), [Official] YESNO, [Format] LONG);

CREATE TABLE [Emails] ([ID] COUNTER PRIMARY KEY, [Time date] TEXT(30), [From] TEXT(50), [To] TEXT(50),
 [Subject] MEMO, [Message] MEMO, [Attachment] MEMO);

CREATE TABLE [Defaults] ([ID] COUNTER PRIMARY KEY, [Description] TEXT(100), [Value] MEMO);

CREATE TABLE [Users] ([ID] COUNTER PRIMARY KEY, [Logon] TEXT(20), [Name] TEXT(50), [Password] TEXT(10),
 [Rights] TEXT(50));

CREATE TABLE [Rams_people] ([ID] COUNTER PRIMARY KEY, [Factor] TEXT(255), [Strategies] MEMO, [Index] LONG);

CREATE TABLE [RAMS_equipment] ([ID] COUNTER PRIMARY KEY, [Factor] TEXT(255), [Strategies] MEMO, [Index] LONG);

CREATE TABLE [RAMS_environment] ([ID] COUNTER PRIMARY KEY, [Factor] TEXT(255), [Strategies] MEMO, [Index] LONG);

CREATE TABLE [RAMS_transport] ([ID] COUNTER PRIMARY KEY, [Factor] TEXT(255), [Strategies] MEMO, [Index] LONG);

CREATE TABLE Structests (ID int NOT NULL,Title nvarchar(50))
