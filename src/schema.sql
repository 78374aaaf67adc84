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

-- The templates of the official documents, one for each title the print code looks up (OEPrints.5.vb):
-- the heading, then the merge fields and tables, each on its line, as the designer keeps them.
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('01.1 Event Proposal','Event',
 '{\rtf1\ansi\deff0\pard \b Event Proposal\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Location: \{Spec.col(105)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par Purpose: \{Spec.col(143)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('02.0 Event Approval','Event',
 '{\rtf1\ansi\deff0\pard \b Event Approval\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par Cost per student: \{Spec.col(113)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('03.0 Event Planning Checklist','Event',
 '{\rtf1\ansi\deff0\pard \b Event Planning Checklist\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Departure date: \{Spec.col(107)\}\par Staffing: \{Spec.col(138)\}\par Transport details: \{Spec.col(115)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('04.0 Parents Information','Event',
 '{\rtf1\ansi\deff0\pard \b Parents Information\b0\par Event: \{Spec.col(101)\}\par Location: \{Spec.col(105)\}\par Departure date: \{Spec.col(107)\}\par Departure time: \{Spec.col(108)\}\par Return date: \{Spec.col(109)\}\par Return time: \{Spec.col(110)\}\par Cost per student: \{Spec.col(113)\}\par Transport details: \{Spec.col(115)\}\par Accommodation details: \{Spec.col(116)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('05.0 Blanket Consent Guidelines','Event',
 '{\rtf1\ansi\deff0\pard \b Blanket Consent Guidelines\b0\par Event: \{Spec.col(101)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('05.0 Blanket Consent','Student',
 '{\rtf1\ansi\deff0\pard \b Blanket Consent\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Caregiver1 Name: \{Spec.col(320)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(305)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('05.1 Blanket Consent','Student',
 '{\rtf1\ansi\deff0\pard \b Blanket Consent\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Caregiver1 Name: \{Spec.col(320)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(305)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('05.2 Blanket Consent','Student',
 '{\rtf1\ansi\deff0\pard \b Blanket Consent\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Caregiver1 Name: \{Spec.col(320)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(305)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('06.0 Parental Consent','Student',
 '{\rtf1\ansi\deff0\pard \b Parental Consent\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Caregiver1 Name: \{Spec.col(320)\}\par Caregiver1 Home Phone: \{Spec.col(325)\}\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par \{Spec.table(302)\}\par \{Spec.table(304)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('07.0 Health Profile (Student)','Student',
 '{\rtf1\ansi\deff0\pard \b Health Profile (Student)\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Date of Birth: \{Spec.col(309)\}\par Doctor and details: \{Spec.col(392)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(302)\}\par \{Spec.table(303)\}\par \{Spec.table(304)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('08.0 Medications Administered','Student',
 '{\rtf1\ansi\deff0\pard \b Medications Administered\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(307)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('09.0 Health Care Plan','Student',
 '{\rtf1\ansi\deff0\pard \b Health Care Plan\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par HCPCondition: \{Spec.col(360)\}\par HCPSymptoms: \{Spec.col(361)\}\par HCPEmergency: \{Spec.col(369)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(303)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('10.0 Aquatic Consents','Student',
 '{\rtf1\ansi\deff0\pard \b Aquatic Consents\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Can swim 50m: \{Spec.col(350)\}\par Able to tread water: \{Spec.col(353)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(306)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('11.0 Student Contract','Student',
 '{\rtf1\ansi\deff0\pard \b Student Contract\b0\par Family name: \{Spec.col(301)\}\par First names: \{Spec.col(302)\}\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('12.0 Activity Leader','Staff',
 '{\rtf1\ansi\deff0\pard \b Activity Leader\b0\par Family name: \{Spec.col(501)\}\par First names: \{Spec.col(502)\}\par Position: \{Spec.col(558)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(506)\}\par \{Spec.table(507)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('13.0 Volunteer Assistant Agreement','Staff',
 '{\rtf1\ansi\deff0\pard \b Volunteer Assistant Agreement\b0\par Family name: \{Spec.col(501)\}\par First names: \{Spec.col(502)\}\par Home phone: \{Spec.col(512)\}\par Cell phone: \{Spec.col(513)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(506)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('14.0 Contracting Checklist','Staff',
 '{\rtf1\ansi\deff0\pard \b Contracting Checklist\b0\par Family name: \{Spec.col(501)\}\par First names: \{Spec.col(502)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(506)\}\par \{Spec.table(507)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('15.0 School/Provider Agreement','Staff',
 '{\rtf1\ansi\deff0\pard \b School/Provider Agreement\b0\par Family name: \{Spec.col(501)\}\par First names: \{Spec.col(502)\}\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par \{Spec.table(813)\}\par \{Spec.table(814)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('16.0 Outside provider','Staff',
 '{\rtf1\ansi\deff0\pard \b Outside provider\b0\par Family name: \{Spec.col(501)\}\par First names: \{Spec.col(502)\}\par Cell phone: \{Spec.col(513)\}\par Event: \{Spec.col(101)\}\par \{Spec.table(814)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('17.0 RAMS: Hazard Management and control','Event',
 '{\rtf1\ansi\deff0\pard \b RAMS: Hazard Management and control\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par \{Spec.table(223)\}\par \{Spec.table(219)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('18.0 RAMS  : Risk Management Plan','Event',
 '{\rtf1\ansi\deff0\pard \b RAMS  : Risk Management Plan\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par \{Spec.table(220)\}\par \{Spec.table(221)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('19.0 Safety Action Plan','Event',
 '{\rtf1\ansi\deff0\pard \b Safety Action Plan\b0\par Event: \{Spec.col(101)\}\par Location: \{Spec.col(105)\}\par \{Spec.table(224)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('20.0 Participants Summary','Event',
 '{\rtf1\ansi\deff0\pard \b Participants Summary\b0\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par \{Spec.table(204)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('20.1 Participants with Meds','Event',
 '{\rtf1\ansi\deff0\pard \b Participants with Meds\b0\par Event: \{Spec.col(101)\}\par \{Spec.table(204)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('21.0 Event Phone Numbers','Event',
 '{\rtf1\ansi\deff0\pard \b Event Phone Numbers\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par PIC Cell phone: \{Spec.col(184)\}\par \{Spec.table(205)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('22.0 Venue/Facility Safety','Event',
 '{\rtf1\ansi\deff0\pard \b Venue/Facility Safety\b0\par Event: \{Spec.col(101)\}\par Location: \{Spec.col(105)\}\par Accommodation: \{Spec.col(135)\}\par Accommodation details: \{Spec.col(116)\}\par \{Spec.table(206)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('23.0 Transport Safety 1','Event',
 '{\rtf1\ansi\deff0\pard \b Transport Safety 1\b0\par Event: \{Spec.col(101)\}\par Transport: \{Spec.col(134)\}\par Transport details: \{Spec.col(115)\}\par \{Spec.table(207)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('23.1 Transport Safety 2','Event',
 '{\rtf1\ansi\deff0\pard \b Transport Safety 2\b0\par Event: \{Spec.col(101)\}\par Transport used: \{Spec.col(152)\}\par Distance travelled: \{Spec.col(153)\}\par \{Spec.table(207)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('23.2 Transport Permission Slips','Event',
 '{\rtf1\ansi\deff0\pard \b Transport Permission Slips\b0\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par \{Spec.table(208)\}\par \{Spec.table(209)\}\par \{Spec.table(210)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('23.3 Transport Risk Management','Event',
 '{\rtf1\ansi\deff0\pard \b Transport Risk Management\b0\par Event: \{Spec.col(101)\}\par Transport: \{Spec.col(134)\}\par \{Spec.table(220)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('24.0 Self Audit Checklist','Event',
 '{\rtf1\ansi\deff0\pard \b Self Audit Checklist\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Event Planner: \{Spec.col(125)\}\par SOLVELIX: \{Spec.col(126)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('25.1 Media Wallet Cards 1','Event',
 '{\rtf1\ansi\deff0\pard \b Media Wallet Cards 1\b0\par Event: \{Spec.col(101)\}\par \{Spec.table(211)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('25.2 Media Wallet Cards 2','Event',
 '{\rtf1\ansi\deff0\pard \b Media Wallet Cards 2\b0\par Event: \{Spec.col(101)\}\par \{Spec.table(212)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('26.0 Report and Evaluation','Event',
 '{\rtf1\ansi\deff0\pard \b Report and Evaluation\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Departure date: \{Spec.col(107)\}\par \{Spec.table(213)\}\par \{Spec.table(214)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('27.0 Leader Logbook','Event',
 '{\rtf1\ansi\deff0\pard \b Leader Logbook\b0\par Event: \{Spec.col(101)\}\par Person in charge: \{Spec.col(104)\}\par Location: \{Spec.col(105)\}\par Departure date: \{Spec.col(107)\}\par Return date: \{Spec.col(109)\}\par Hours: \{Spec.col(166)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('28.0 Equipment Log','Event',
 '{\rtf1\ansi\deff0\pard \b Equipment Log\b0\par Event: \{Spec.col(101)\}\par Departure date: \{Spec.col(107)\}\par \{Spec.table(215)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('29.0 Injury Report Form','Event',
 '{\rtf1\ansi\deff0\pard \b Injury Report Form\b0\par Event: \{Spec.col(101)\}\par Location: \{Spec.col(105)\}\par \{Spec.table(217)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('29.1 Injury Report Details','Event',
 '{\rtf1\ansi\deff0\pard \b Injury Report Details\b0\par Event: \{Spec.col(101)\}\par \{Spec.table(218)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('30.0 NID Report Form','Event',
 '{\rtf1\ansi\deff0\pard \b NID Report Form\b0\par Event: \{Spec.col(101)\}\par Location: \{Spec.col(105)\}\par Departure date: \{Spec.col(107)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('31.0 First Aid Kit A','Event',
 '{\rtf1\ansi\deff0\pard \b First Aid Kit A\b0\par Event: \{Spec.col(101)\}\par Max students: \{Spec.col(141)\}\par No of Teachers: \{Spec.col(148)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('31.1 First Aid Kit B','Event',
 '{\rtf1\ansi\deff0\pard \b First Aid Kit B\b0\par Event: \{Spec.col(101)\}\par Max students: \{Spec.col(141)\}\par No of Teachers: \{Spec.col(148)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('31.2 First Aid Kit C','Event',
 '{\rtf1\ansi\deff0\pard \b First Aid Kit C\b0\par Event: \{Spec.col(101)\}\par Max students: \{Spec.col(141)\}\par No of Teachers: \{Spec.col(148)\}\par}','',True,0);
INSERT INTO [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) VALUES ('32.0 Event and Staff Register','Event',
 '{\rtf1\ansi\deff0\pard \b Event and Staff Register\b0\par Event: \{Spec.col(101)\}\par \{Spec.table(216)\}\par}','',True,0);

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
