-- Schema of a fresh iCCard database (version 33), in plain SQL that SQLite runs. The OleDb
-- stand-in (stubs/OleDb) creates the database file iCCard.mdb from this file when it is missing;
-- it looks for this file next to the executable, then in the working folder.
-- Types: Jet AUTOINCREMENT -> INTEGER PRIMARY KEY AUTOINCREMENT; Jet int/LONG -> INT; TEXT(n) and
-- MEMO compare without regard to case, as in Jet (COLLATE NOCASE); DATETIME values are stored as
-- 'yyyy-MM-dd HH:mm:ss' text; Numeric(p,s) -> NUMERIC(p,s).
PRAGMA foreign_keys = OFF;

-- ===== a: parameters / lookups =====
CREATE TABLE t_a_SystemParam (
  f_No     INT NOT NULL PRIMARY KEY,
  f_Name   TEXT(255) COLLATE NOCASE,
  f_EName  TEXT(255) COLLATE NOCASE,
  f_Value  TEXT(255) COLLATE NOCASE,
  f_Notes  MEMO COLLATE NOCASE
);
CREATE TABLE t_a_Attendence (
  f_No     INT NOT NULL PRIMARY KEY,
  f_EName  TEXT(50) COLLATE NOCASE,
  f_Value  TEXT(50) COLLATE NOCASE,
  f_Notes  MEMO COLLATE NOCASE
);
CREATE TABLE t_a_Shift_Attendence (
  f_NO     INT NOT NULL PRIMARY KEY,
  f_EName  TEXT(50) COLLATE NOCASE,
  f_Value  TEXT(50) COLLATE NOCASE,
  f_Notes  MEMO COLLATE NOCASE
);
CREATE TABLE t_a_Holiday (
  f_NO     INTEGER PRIMARY KEY AUTOINCREMENT,
  f_Name   TEXT(50) COLLATE NOCASE,
  f_EName  TEXT(50) COLLATE NOCASE,
  f_Value  TEXT(50) COLLATE NOCASE,
  f_Value1 TEXT(50) COLLATE NOCASE,
  f_Value2 TEXT(50) COLLATE NOCASE,
  f_Value3 TEXT(50) COLLATE NOCASE,
  f_Type   TEXT(10) COLLATE NOCASE,
  f_Note   MEMO COLLATE NOCASE
);
CREATE TABLE t_a_HolidayType (
  f_NO          INTEGER PRIMARY KEY AUTOINCREMENT,
  f_HolidayType TEXT(50) COLLATE NOCASE
);

-- ===== s: system =====
CREATE TABLE t_s_Operator (           -- column ORDER matters: GetInt32(0), GetString(1), GetString(3)
  f_OperatorID   INTEGER PRIMARY KEY AUTOINCREMENT,
  f_OperatorName TEXT(50) COLLATE NOCASE,
  f_Password     TEXT(50) COLLATE NOCASE,
  f_Privilege    TEXT(50) COLLATE NOCASE
);
CREATE UNIQUE INDEX idx_t_s_Operator_Name ON t_s_Operator(f_OperatorName);
CREATE TABLE t_s_OperatorMode (
  f_RecID         INTEGER PRIMARY KEY AUTOINCREMENT,
  f_OperatorID    INT DEFAULT 0,
  f_FunctionEName TEXT(50) COLLATE NOCASE,
  f_FunctionName  TEXT(255) COLLATE NOCASE,
  f_Read          INT DEFAULT 1,
  f_Write         INT DEFAULT 1,
  f_FullControl   INT DEFAULT 1,
  f_Type          INT DEFAULT 0,
  f_SerialNo      INT,
  f_Note          MEMO COLLATE NOCASE
);
CREATE TABLE t_s_FunctionOption (
  f_No       INT NOT NULL PRIMARY KEY,
  f_Name     TEXT(255) COLLATE NOCASE,
  f_Value    INT DEFAULT 0,
  f_StrValue TEXT(255) COLLATE NOCASE,
  f_Note     MEMO COLLATE NOCASE
);
CREATE TABLE t_s_wglog (
  f_RecID       INTEGER PRIMARY KEY AUTOINCREMENT,
  f_LogDateTime DATETIME DEFAULT (strftime('%Y-%m-%d %H:%M:%S','now','localtime')),
  f_EventType   TEXT(50) COLLATE NOCASE,
  f_EventDesc   MEMO COLLATE NOCASE,
  f_UserID      INT,
  f_UserName    TEXT(50) COLLATE NOCASE
);

-- ===== b: base data =====
CREATE TABLE t_b_Group (              -- column ORDER matters: reader(0)=f_GroupID, reader(1)=f_GroupName
  f_GroupID   INTEGER PRIMARY KEY AUTOINCREMENT,
  f_GroupName TEXT(255) COLLATE NOCASE,
  f_Notes     MEMO COLLATE NOCASE
);
CREATE TABLE t_b_Consumer (           -- column ORDER must equal t_b_Consumer_Upload (INSERT ... SELECT *); first col = f_ConsumerID
  f_ConsumerID        INTEGER PRIMARY KEY AUTOINCREMENT,
  f_ConsumerNO        INT DEFAULT 0,
  f_ConsumerName      TEXT(100) COLLATE NOCASE,
  f_ConsumerGrade     TEXT(100) COLLATE NOCASE,
  f_GroupID           INT DEFAULT 0,
  f_AttendEnabled     INT DEFAULT 1,
  f_DoorEnabled       INT DEFAULT 1,
  f_BeginYMD          DATETIME DEFAULT '2004-01-01 00:00:00',
  f_EndYMD            DATETIME DEFAULT '2020-12-31 00:00:00',
  f_Password          TEXT(100) COLLATE NOCASE DEFAULT '123456',
  f_PhotoPath         TEXT(100) COLLATE NOCASE,
  f_Note              MEMO COLLATE NOCASE,
  f_PatrolEnabled     INT NOT NULL DEFAULT 0,
  f_WorkNo            TEXT(50) COLLATE NOCASE,
  f_Title             TEXT(50) COLLATE NOCASE,
  f_Culture           TEXT(50) COLLATE NOCASE,
  f_Hometown          TEXT(50) COLLATE NOCASE,
  f_Birthday          TEXT(50) COLLATE NOCASE,
  f_Marriage          TEXT(50) COLLATE NOCASE,
  f_JoinDate          TEXT(50) COLLATE NOCASE,
  f_LeaveDate         TEXT(50) COLLATE NOCASE,
  f_CertificateType   TEXT(50) COLLATE NOCASE,
  f_CertificateID     TEXT(50) COLLATE NOCASE,
  f_SocialInsuranceNo TEXT(50) COLLATE NOCASE,
  f_Addr              TEXT(50) COLLATE NOCASE,
  f_Postcode          TEXT(50) COLLATE NOCASE,
  f_Sex               TEXT(50) COLLATE NOCASE,
  f_Nationality       TEXT(50) COLLATE NOCASE,
  f_Religion          TEXT(50) COLLATE NOCASE,
  f_EnglishName       TEXT(50) COLLATE NOCASE,
  f_Mobile            TEXT(50) COLLATE NOCASE,
  f_HomePhone         TEXT(50) COLLATE NOCASE,
  f_Telephone         TEXT(50) COLLATE NOCASE,
  f_Email             TEXT(50) COLLATE NOCASE,
  f_Political         TEXT(50) COLLATE NOCASE,
  f_CorporationName   TEXT(50) COLLATE NOCASE,
  f_TechGrade         TEXT(50) COLLATE NOCASE,
  f_bShift            INT NOT NULL DEFAULT 0
);
CREATE UNIQUE INDEX idxConsumerNO_1 ON t_b_Consumer(f_ConsumerNO);
CREATE TABLE t_b_IDCard (             -- column ORDER must equal t_b_IDCard_Upload
  f_CardID           INTEGER PRIMARY KEY AUTOINCREMENT,
  f_CardNO           TEXT(50) COLLATE NOCASE NOT NULL DEFAULT '0',
  f_CardStatusDesc   TEXT(50) COLLATE NOCASE NOT NULL DEFAULT '0',
  f_ConsumerID       INT,
  f_IssueDate        DATETIME,
  f_Deadline         DATETIME,
  f_LostDate         DATETIME,
  f_DeletedDate      DATETIME,
  f_StatusChangeDate DATETIME
);
CREATE INDEX idx_t_b_IDCard_CardNO ON t_b_IDCard(f_CardNO);
CREATE INDEX idx_t_b_IDCard_ConsumerID ON t_b_IDCard(f_ConsumerID);
CREATE TABLE t_b_Consumer_Upload (
  f_ConsumerID INT NOT NULL, f_ConsumerNO INT DEFAULT 0, f_ConsumerName TEXT(100) COLLATE NOCASE, f_ConsumerGrade TEXT(100) COLLATE NOCASE,
  f_GroupID INT DEFAULT 0, f_AttendEnabled INT DEFAULT 1, f_DoorEnabled INT DEFAULT 1, f_BeginYMD DATETIME, f_EndYMD DATETIME,
  f_Password TEXT(100) COLLATE NOCASE, f_PhotoPath TEXT(100) COLLATE NOCASE, f_Note MEMO COLLATE NOCASE, f_PatrolEnabled INT NOT NULL DEFAULT 0,
  f_WorkNo TEXT(50) COLLATE NOCASE, f_Title TEXT(50) COLLATE NOCASE, f_Culture TEXT(50) COLLATE NOCASE, f_Hometown TEXT(50) COLLATE NOCASE, f_Birthday TEXT(50) COLLATE NOCASE, f_Marriage TEXT(50) COLLATE NOCASE, f_JoinDate TEXT(50) COLLATE NOCASE,
  f_LeaveDate TEXT(50) COLLATE NOCASE, f_CertificateType TEXT(50) COLLATE NOCASE, f_CertificateID TEXT(50) COLLATE NOCASE, f_SocialInsuranceNo TEXT(50) COLLATE NOCASE, f_Addr TEXT(50) COLLATE NOCASE, f_Postcode TEXT(50) COLLATE NOCASE,
  f_Sex TEXT(50) COLLATE NOCASE, f_Nationality TEXT(50) COLLATE NOCASE, f_Religion TEXT(50) COLLATE NOCASE, f_EnglishName TEXT(50) COLLATE NOCASE, f_Mobile TEXT(50) COLLATE NOCASE, f_HomePhone TEXT(50) COLLATE NOCASE, f_Telephone TEXT(50) COLLATE NOCASE,
  f_Email TEXT(50) COLLATE NOCASE, f_Political TEXT(50) COLLATE NOCASE, f_CorporationName TEXT(50) COLLATE NOCASE, f_TechGrade TEXT(50) COLLATE NOCASE, f_bShift INT NOT NULL DEFAULT 0
);
CREATE TABLE t_b_IDCard_Upload (
  f_CardID INT NOT NULL, f_CardNO TEXT(50) COLLATE NOCASE NOT NULL DEFAULT '0', f_CardStatusDesc TEXT(50) COLLATE NOCASE NOT NULL DEFAULT '0',
  f_ConsumerID INT, f_IssueDate DATETIME, f_Deadline DATETIME, f_LostDate DATETIME, f_DeletedDate DATETIME, f_StatusChangeDate DATETIME
);

CREATE TABLE t_b_Controller (
  f_ControllerID          INTEGER PRIMARY KEY AUTOINCREMENT,
  f_ControllerNO          TEXT(50) COLLATE NOCASE,
  f_ControllerSN          TEXT(50) COLLATE NOCASE,
  f_Enabled               INT DEFAULT 1,
  f_ControllerName        TEXT(50) COLLATE NOCASE,
  f_ComPort               TEXT(50) COLLATE NOCASE,
  f_AntiBack              INT DEFAULT 0,
  f_InterLock12           INT DEFAULT 0,
  f_InterLock34           INT DEFAULT 0,
  f_DoorInvalidOpen       INT DEFAULT 0,
  f_DoorOpenTooLong       INT DEFAULT 0,
  f_ForceWarn             INT DEFAULT 0,
  f_MoreCards             INT DEFAULT 0,
  f_Note                  MEMO COLLATE NOCASE,
  f_IP                    TEXT(50) COLLATE NOCASE,
  f_PORT                  TEXT(50) COLLATE NOCASE,
  f_MoreDoorsInterlock    INT NOT NULL DEFAULT 0,
  f_InvalidCardWarn       INT NOT NULL DEFAULT 0,
  f_DayNoPassword         INT NOT NULL DEFAULT 0,
  f_AntiBackOption4Reader INT NOT NULL DEFAULT 0,
  f_MoreCards_GoInOut     INT NOT NULL DEFAULT 85
);
CREATE TABLE t_b_Door (
  f_DoorID                 INTEGER PRIMARY KEY AUTOINCREMENT,
  f_ControllerID           INT,
  f_DoorNO                 TEXT(10) COLLATE NOCASE,
  f_DoorName               TEXT(50) COLLATE NOCASE,
  f_DoorControl            INT DEFAULT 3,
  f_DoorDelay              INT DEFAULT 3,
  f_DoorEnabled            INT DEFAULT 1,
  f_DoorWarn3              INT DEFAULT 0,
  f_DoorWarn4              INT DEFAULT 0,
  f_MoreCards_Total        INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp1         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp2         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp3         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp4         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp5         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp6         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp7         INT NOT NULL DEFAULT 0,
  f_MoreCards_Grp8         INT NOT NULL DEFAULT 0,
  f_FirstCard_Enabled      INT NOT NULL DEFAULT 0,
  f_FirstCard_Weekday      INT DEFAULT 127,
  f_FirstCard_BeginHMS     TEXT(50) COLLATE NOCASE DEFAULT '00:00:00',
  f_FirstCard_BeginControl INT DEFAULT 0,
  f_FirstCard_EndHMS       TEXT(50) COLLATE NOCASE DEFAULT '00:00:00',
  f_FirstCard_EndControl   INT DEFAULT 0,
  f_MoreCards_Option       INT NOT NULL DEFAULT 0
);
CREATE TABLE t_b_Reader (
  f_ReaderID            INTEGER PRIMARY KEY AUTOINCREMENT,
  f_ControllerID        INT,
  f_ReaderNO            TEXT(10) COLLATE NOCASE,
  f_ReaderName          TEXT(50) COLLATE NOCASE,
  f_PasswordEnabled     INT DEFAULT 0,
  f_Attend              INT DEFAULT 1,
  f_Patrol              INT NOT NULL DEFAULT 0,
  f_DutyOnOff           INT NOT NULL DEFAULT 3,
  f_InputCardno_Enabled INT NOT NULL DEFAULT 0
);
CREATE TABLE t_b_ControlSeg (
  f_ControlSegID       INT NOT NULL PRIMARY KEY,
  f_ControlSegName     TEXT(50) COLLATE NOCASE,
  f_Monday             INT DEFAULT 1,
  f_Tuesday            INT DEFAULT 1,
  f_Wednesday          INT DEFAULT 1,
  f_Thursday           INT DEFAULT 1,
  f_Friday             INT DEFAULT 1,
  f_Saturday           INT DEFAULT 1,
  f_Sunday             INT DEFAULT 1,
  f_BeginHMS1          DATETIME,
  f_EndHMS1            DATETIME,
  f_BeginHMS2          DATETIME,
  f_EndHMS2            DATETIME,
  f_BeginHMS3          DATETIME,
  f_EndHMS3            DATETIME,
  f_BeginYMD           DATETIME DEFAULT '2004-01-01 00:00:00',
  f_EndYMD             DATETIME DEFAULT '2020-12-31 00:00:00',
  f_ControlSegIDLinked INT DEFAULT 0
);
CREATE TABLE t_b_ControllerPassword (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_Password INT DEFAULT 0, f_BAll INT DEFAULT 1, f_ControllerID INT DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_ReaderPassword (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_Password INT DEFAULT 0, f_BAll INT DEFAULT 1, f_ReaderID INT DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_TaskList (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT DEFAULT 0, f_BAll INT DEFAULT 1,
  f_DoorControl TEXT(50) COLLATE NOCASE, f_DateControl TEXT(50) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE,
  f_Monday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Tuesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Wednesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Thursday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_Friday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Saturday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Sunday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_BeginHMS1 DATETIME, f_CustomOperation TEXT(68) COLLATE NOCASE
);
CREATE TABLE t_b_GetRecord_TaskList (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT DEFAULT 0, f_BAll INT DEFAULT 1,
  f_DoorControl TEXT(50) COLLATE NOCASE, f_DateControl TEXT(50) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE,
  f_Monday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Tuesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Wednesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Thursday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_Friday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Saturday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Sunday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_BeginHMS1 DATETIME, f_CustomOperation TEXT(68) COLLATE NOCASE
);
CREATE TABLE t_b_UploadPrivilege_TaskList (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT DEFAULT 0, f_BAll INT DEFAULT 1,
  f_DoorControl TEXT(50) COLLATE NOCASE, f_DateControl TEXT(50) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE,
  f_Monday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Tuesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Wednesday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Thursday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_Friday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Saturday TEXT(50) COLLATE NOCASE DEFAULT '1', f_Sunday TEXT(50) COLLATE NOCASE DEFAULT '1',
  f_BeginHMS1 DATETIME, f_CustomOperation TEXT(68) COLLATE NOCASE
);
CREATE TABLE t_b_ControllerExtensionBoard (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_ControllerID INT, f_ExtensionBoardNo INT DEFAULT 1, f_Port INT DEFAULT 1,
  f_TriggerSource INT DEFAULT 0, f_TriggerEvents INT DEFAULT 0, f_Timeout NUMERIC(10,1) DEFAULT 10.0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_Patrol_RouteList (
  f_RouteID INTEGER PRIMARY KEY AUTOINCREMENT, f_RouteName TEXT(50) COLLATE NOCASE NOT NULL, f_Description MEMO COLLATE NOCASE
);
CREATE UNIQUE INDEX idxf_RouteName_1 ON t_b_Patrol_RouteList(f_RouteName);
CREATE TABLE t_b_Patrol_RouteDetail (   -- Jet: f_RecId AUTOINCREMENT (not key), PK (f_RouteID,f_Sn)
  f_RecId INTEGER PRIMARY KEY AUTOINCREMENT, f_RouteID INT, f_Sn INT, f_ReaderID INT, f_Interval INT,
  UNIQUE (f_RouteID, f_Sn)
);
CREATE TABLE t_b_ShiftSet (              -- Jet: no primary key declared
  f_ShiftID INT NOT NULL, f_ShiftName TEXT(50) COLLATE NOCASE, f_ReadTimes INT DEFAULT 2,
  f_OnDuty1 DATETIME, f_OffDuty1 DATETIME, f_OnDuty2 DATETIME, f_OffDuty2 DATETIME,
  f_OnDuty3 DATETIME, f_OffDuty3 DATETIME, f_OnDuty4 DATETIME, f_OffDuty4 DATETIME,
  f_bOvertimeShift INT DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_Camera (
  f_CameraId INTEGER PRIMARY KEY AUTOINCREMENT, f_CameraName TEXT(255) COLLATE NOCASE NOT NULL DEFAULT 'Camera',
  f_CameraIP TEXT(255) COLLATE NOCASE NOT NULL DEFAULT '192.168.0.1', f_CameraPort INT NOT NULL DEFAULT 9001,
  f_CameraNo INT NOT NULL DEFAULT 1, f_Enabled INT NOT NULL DEFAULT 1, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_CameraTriggerSource (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_CameraId INT NOT NULL DEFAULT 0, f_ReaderID INT NOT NULL DEFAULT 0,
  f_Type INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_Group4Operator (
  f_OperatorGroupId INTEGER PRIMARY KEY AUTOINCREMENT, f_GroupID INT NOT NULL DEFAULT 0, f_OperatorID INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_MealSetup (
  f_ID INT NOT NULL, f_Value INT, f_BeginHMS DATETIME, f_EndHMS DATETIME, f_ParamVal NUMERIC(10,2)
);
CREATE TABLE t_b_Arm (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_ControllerID INT NOT NULL DEFAULT 0, f_AlarmTimeout INT NOT NULL DEFAULT 300,
  f_ArmTimeout INT NOT NULL DEFAULT 30, f_DisarmTimeout INT NOT NULL DEFAULT 30, f_ArmMode INT NOT NULL DEFAULT 126, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_b_group4PCCheckAccess (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_GroupID INT NOT NULL DEFAULT 0, f_GroupType INT NOT NULL DEFAULT 0,
  f_CheckAccessActive INT NOT NULL DEFAULT 0, f_MoreCards INT NOT NULL DEFAULT 1, f_SoundFileName TEXT(255) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE
);

-- ===== d: data =====
CREATE TABLE t_d_Privilege (
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_DoorID INT, f_ControlSegID INT
);
CREATE INDEX idx_t_d_Privilege_Consumer ON t_d_Privilege(f_ConsumerID);
CREATE INDEX idx_t_d_Privilege_Door ON t_d_Privilege(f_DoorID);
CREATE TABLE t_d_CardRecord (
  f_CardRecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  f_CardNO       TEXT(50) COLLATE NOCASE NOT NULL DEFAULT '0',
  f_ReadDate     DATETIME,
  f_Character    INT DEFAULT 0,
  f_ReaderID     INT,
  f_ConsumerID   INT,
  f_Note         TEXT(255) COLLATE NOCASE,
  f_WarnType     TEXT(2) COLLATE NOCASE NOT NULL DEFAULT '00'
);
CREATE INDEX idx_t_d_CardRecord_ReadDate ON t_d_CardRecord(f_ReadDate);
CREATE INDEX idx_t_d_CardRecord_Consumer ON t_d_CardRecord(f_ConsumerID);
CREATE TABLE t_d_CardRecordBuf (
  f_CardRecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  f_CardNO       TEXT(50) COLLATE NOCASE DEFAULT '0',
  f_ReadDate     DATETIME,
  f_Character    INT DEFAULT 0,
  f_ReaderID     INT,
  f_ConsumerID   INT,
  f_Note         TEXT(255) COLLATE NOCASE,
  f_WarnType     TEXT(2) COLLATE NOCASE NOT NULL DEFAULT '00'
);
CREATE TABLE t_d_ManualCardRecord (
  f_ManualCardRecordID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_ReadDate DATETIME,
  f_Character INT DEFAULT 1, f_Note MEMO COLLATE NOCASE, f_DutyOnOff INT NOT NULL DEFAULT 3
);
CREATE TABLE t_d_Leave (
  f_NO INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_Value TEXT(20) COLLATE NOCASE, f_Value1 TEXT(20) COLLATE NOCASE,
  f_Value2 TEXT(20) COLLATE NOCASE, f_Value3 TEXT(20) COLLATE NOCASE, f_HolidayType TEXT(50) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_AttendenceData (      -- legacy; only DELETEd in this code base
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_ReadDate DATETIME, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_AttStatistic (        -- legacy; only DELETEd / ALTERed in this code base
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_AttDateStart DATETIME, f_AttDateEnd DATETIME,
  f_LateMinutes NUMERIC(10,0) NOT NULL DEFAULT 0, f_LeaveEarlyMinutes NUMERIC(10,0) NOT NULL DEFAULT 0, f_ManualReadTimesCount INT NOT NULL DEFAULT 0
);
CREATE TABLE t_d_CommSend (f_RecID INTEGER PRIMARY KEY AUTOINCREMENT);           -- stub: dropped at V9 but still DELETEd by dfrmDbmanage
CREATE TABLE t_d_CommReceive (f_RecID INTEGER PRIMARY KEY AUTOINCREMENT);        -- stub
CREATE TABLE t_d_CommReceiveBackup (f_RecID INTEGER PRIMARY KEY AUTOINCREMENT);  -- stub
CREATE TABLE t_d_Patrol_Data (
  f_RecId INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_PatrolDate DATETIME, f_TaskID INT, f_ReaderID INT,
  f_PlanPatrolTime DATETIME, f_RealPatrolTime DATETIME, f_EventDesc TEXT(50) COLLATE NOCASE NOT NULL
);
CREATE TABLE t_d_Patrol_Statistic (
  f_RecId INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_PatrolDateStart DATETIME, f_PatrolDateEnd DATETIME,
  f_TotalLate INT, f_TotalEarly INT, f_TotalAbsence INT, f_TotalNormal INT, f_TotalRest INT
);
CREATE TABLE t_d_Patrol_TaskList (
  f_TaskID INTEGER PRIMARY KEY AUTOINCREMENT, f_TaskNO TEXT(50) COLLATE NOCASE, f_ConsumerID INT, f_RouteID INT,
  f_StartDate DATETIME, f_StartTime DATETIME
);
CREATE TABLE t_d_ShiftData (
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_DateYM TEXT(10) COLLATE NOCASE,
  f_ShiftID_01 INT DEFAULT -1, f_ShiftID_02 INT DEFAULT -1, f_ShiftID_03 INT DEFAULT -1, f_ShiftID_04 INT DEFAULT -1, f_ShiftID_05 INT DEFAULT -1,
  f_ShiftID_06 INT DEFAULT -1, f_ShiftID_07 INT DEFAULT -1, f_ShiftID_08 INT DEFAULT -1, f_ShiftID_09 INT DEFAULT -1, f_ShiftID_10 INT DEFAULT -1,
  f_ShiftID_11 INT DEFAULT -1, f_ShiftID_12 INT DEFAULT -1, f_ShiftID_13 INT DEFAULT -1, f_ShiftID_14 INT DEFAULT -1, f_ShiftID_15 INT DEFAULT -1,
  f_ShiftID_16 INT DEFAULT -1, f_ShiftID_17 INT DEFAULT -1, f_ShiftID_18 INT DEFAULT -1, f_ShiftID_19 INT DEFAULT -1, f_ShiftID_20 INT DEFAULT -1,
  f_ShiftID_21 INT DEFAULT -1, f_ShiftID_22 INT DEFAULT -1, f_ShiftID_23 INT DEFAULT -1, f_ShiftID_24 INT DEFAULT -1, f_ShiftID_25 INT DEFAULT -1,
  f_ShiftID_26 INT DEFAULT -1, f_ShiftID_27 INT DEFAULT -1, f_ShiftID_28 INT DEFAULT -1, f_ShiftID_29 INT DEFAULT -1, f_ShiftID_30 INT DEFAULT -1,
  f_ShiftID_31 INT DEFAULT -1,
  f_LogDate DATETIME DEFAULT (strftime('%Y-%m-%d %H:%M:%S','now','localtime')), f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_Shift_Work_Schedule (
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_ShiftDate DATETIME, f_ShiftID INT, f_ReadTimes INT,
  f_PlanTime DATETIME, f_TimeSeg INT DEFAULT 0, f_WorkTime DATETIME, f_AttDesc TEXT(20) COLLATE NOCASE,
  f_CardRecordDesc TEXT(20) COLLATE NOCASE, f_Duration INT DEFAULT 0, f_bOvertimeShift INT DEFAULT 0
);
CREATE TABLE t_d_Shift_AttReport (
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_ShiftDate DATETIME, f_ShiftID INT DEFAULT -1, f_ReadTimes INT DEFAULT 0,
  f_OnDuty1 DATETIME, f_OnDuty1AttDesc TEXT(50) COLLATE NOCASE, f_OnDuty1CardRecordDesc TEXT(50) COLLATE NOCASE, f_OffDuty1 DATETIME, f_OffDuty1AttDesc TEXT(50) COLLATE NOCASE, f_OffDuty1CardRecordDesc TEXT(50) COLLATE NOCASE,
  f_OnDuty2 DATETIME, f_OnDuty2AttDesc TEXT(50) COLLATE NOCASE, f_OnDuty2CardRecordDesc TEXT(50) COLLATE NOCASE, f_OffDuty2 DATETIME, f_OffDuty2AttDesc TEXT(50) COLLATE NOCASE, f_OffDuty2CardRecordDesc TEXT(50) COLLATE NOCASE,
  f_OnDuty3 DATETIME, f_OnDuty3AttDesc TEXT(50) COLLATE NOCASE, f_OnDuty3CardRecordDesc TEXT(50) COLLATE NOCASE, f_OffDuty3 DATETIME, f_OffDuty3AttDesc TEXT(50) COLLATE NOCASE, f_OffDuty3CardRecordDesc TEXT(50) COLLATE NOCASE,
  f_OnDuty4 DATETIME, f_OnDuty4AttDesc TEXT(50) COLLATE NOCASE, f_OnDuty4CardRecordDesc TEXT(50) COLLATE NOCASE, f_OffDuty4 DATETIME, f_OffDuty4AttDesc TEXT(50) COLLATE NOCASE, f_OffDuty4CardRecordDesc TEXT(50) COLLATE NOCASE,
  f_LateMinutes NUMERIC(10,0) DEFAULT 0, f_LeaveEarlyMinutes NUMERIC(10,0) DEFAULT 0, f_OvertimeHours NUMERIC(10,1) DEFAULT 0,
  f_AbsenceDays NUMERIC(10,1) DEFAULT 0, f_NotReadCardCount INT DEFAULT 0, f_bOvertimeShift INT DEFAULT 0
);
CREATE TABLE t_d_Shift_AttStatistic (
  f_RecID INTEGER PRIMARY KEY AUTOINCREMENT, f_ConsumerID INT, f_AttDateStart DATETIME, f_AttDateEnd DATETIME,
  f_DayShouldWork INT DEFAULT 0, f_LateMinutes NUMERIC(10,0) DEFAULT 0, f_LateCount INT DEFAULT 0,
  f_LeaveEarlyMinutes NUMERIC(10,0) DEFAULT 0, f_LeaveEarlyCount INT DEFAULT 0, f_OvertimeHours NUMERIC(10,1) DEFAULT 0,
  f_AbsenceDays NUMERIC(10,1) DEFAULT 0, f_NotReadCardCount INT DEFAULT 0, f_ManualReadTimesCount INT DEFAULT 0,
  f_SpecialType1 TEXT(50) COLLATE NOCASE, f_SpecialType2 TEXT(50) COLLATE NOCASE, f_SpecialType3 TEXT(50) COLLATE NOCASE, f_SpecialType4 TEXT(50) COLLATE NOCASE, f_SpecialType5 TEXT(50) COLLATE NOCASE, f_SpecialType6 TEXT(50) COLLATE NOCASE,
  f_SpecialType7 TEXT(50) COLLATE NOCASE, f_SpecialType8 TEXT(50) COLLATE NOCASE, f_SpecialType9 TEXT(50) COLLATE NOCASE, f_SpecialType10 TEXT(50) COLLATE NOCASE, f_SpecialType11 TEXT(50) COLLATE NOCASE, f_SpecialType12 TEXT(50) COLLATE NOCASE,
  f_SpecialType13 TEXT(50) COLLATE NOCASE, f_SpecialType14 TEXT(50) COLLATE NOCASE, f_SpecialType15 TEXT(50) COLLATE NOCASE, f_SpecialType16 TEXT(50) COLLATE NOCASE, f_SpecialType17 TEXT(50) COLLATE NOCASE, f_SpecialType18 TEXT(50) COLLATE NOCASE,
  f_SpecialType19 TEXT(50) COLLATE NOCASE, f_SpecialType20 TEXT(50) COLLATE NOCASE, f_SpecialType21 TEXT(50) COLLATE NOCASE, f_SpecialType22 TEXT(50) COLLATE NOCASE, f_SpecialType23 TEXT(50) COLLATE NOCASE, f_SpecialType24 TEXT(50) COLLATE NOCASE,
  f_SpecialType25 TEXT(50) COLLATE NOCASE, f_SpecialType26 TEXT(50) COLLATE NOCASE, f_SpecialType27 TEXT(50) COLLATE NOCASE, f_SpecialType28 TEXT(50) COLLATE NOCASE, f_SpecialType29 TEXT(50) COLLATE NOCASE, f_SpecialType30 TEXT(50) COLLATE NOCASE,
  f_SpecialType31 TEXT(50) COLLATE NOCASE, f_SpecialType32 TEXT(50) COLLATE NOCASE,
  f_DayRealWork INT NOT NULL DEFAULT 0
);
CREATE TABLE t_d_doorMoreCardsUsers (
  f_doorMoreCardsUsersId INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT NOT NULL DEFAULT 0, f_MoreCards_GrpID INT NOT NULL DEFAULT 0, f_ConsumerID INT NOT NULL DEFAULT 0
);
CREATE TABLE t_d_doorFirstCardUsers (
  f_doorFirstCardUsersId INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT NOT NULL DEFAULT 0, f_ConsumerID INT NOT NULL DEFAULT 0
);
CREATE TABLE t_d_maps (
  f_MapId INTEGER PRIMARY KEY AUTOINCREMENT, f_MapName TEXT(255) COLLATE NOCASE NOT NULL DEFAULT 'Map', f_MapPageIndex INT NOT NULL DEFAULT 0,
  f_MapFile TEXT(255) COLLATE NOCASE NOT NULL DEFAULT '.\Photo', f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_mapdoors (
  f_MapDoorId INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT NOT NULL DEFAULT 0, f_MapId INT NOT NULL DEFAULT 0,
  f_DoorLocationX INT NOT NULL DEFAULT 0, f_DoorLocationY INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_doors4switch (
  f_SwitchDoorId INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_doors4Operator (
  f_OperatorDoorId INTEGER PRIMARY KEY AUTOINCREMENT, f_DoorID INT NOT NULL DEFAULT 0, f_OperatorID INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_Reader4Meal (f_ReaderID INT);
CREATE TABLE t_d_Reader4Meeting (f_MeetingNO TEXT(15) COLLATE NOCASE NOT NULL, f_ReaderID INT);
CREATE TABLE t_d_Meeting (
  f_MeetingNO TEXT(15) COLLATE NOCASE NOT NULL PRIMARY KEY, f_MeetingName TEXT(255) COLLATE NOCASE, f_MeetingAdr TEXT(255) COLLATE NOCASE,
  f_MeetingDateTime DATETIME NOT NULL, f_SignStartTime DATETIME NOT NULL, f_SignEndTime DATETIME NOT NULL,
  f_Content TEXT(255) COLLATE NOCASE, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_MeetingAdr (
  f_MeetingAdr TEXT(255) COLLATE NOCASE NOT NULL, f_ReaderID INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);
CREATE TABLE t_d_MeetingConsumer (
  f_Id INTEGER PRIMARY KEY AUTOINCREMENT, f_MeetingNO TEXT(15) COLLATE NOCASE NOT NULL, f_ConsumerID INT NOT NULL DEFAULT 0,
  f_MeetingIdentity INT NOT NULL DEFAULT -1, f_Seat TEXT(255) COLLATE NOCASE, f_SignWay INT NOT NULL DEFAULT 0,
  f_SignRealTime DATETIME, f_CardRecordID INT NOT NULL DEFAULT 0, f_Notes MEMO COLLATE NOCASE
);

-- ===== views that the code reads and no code creates (written from their use) =====
CREATE VIEW v_b_Door AS
  SELECT t_b_Door.*, t_b_Controller.f_ControllerNO AS f_ControllerNO, t_b_Controller.f_Enabled AS f_ControllerEnabled,
         t_b_Door.f_DoorName AS f_DoorFullName
  FROM t_b_Door INNER JOIN t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID;
CREATE VIEW v_b_Reader AS
  SELECT t_b_Reader.*, t_b_Door.f_DoorName AS f_DoorName
  FROM t_b_Reader LEFT JOIN t_b_Door ON t_b_Reader.f_ControllerID = t_b_Door.f_ControllerID
       AND substr(t_b_Reader.f_ReaderNO,2,1) = t_b_Door.f_DoorNO;
CREATE VIEW v_b_ConsumerIDCard AS
  SELECT t_b_Consumer.*, t_b_IDCard.f_CardNO AS f_CardNO, t_b_Group.f_GroupName AS f_GroupName
  FROM (t_b_Consumer LEFT JOIN t_b_IDCard ON t_b_Consumer.f_ConsumerID = t_b_IDCard.f_ConsumerID AND t_b_IDCard.f_CardStatusDesc = '0')
       LEFT JOIN t_b_Group ON t_b_Consumer.f_GroupID = t_b_Group.f_GroupID;
CREATE VIEW v_a_Holiday AS
  SELECT t_a_Holiday.*, f_Value AS f_from, f_Value2 AS f_to FROM t_a_Holiday;
CREATE VIEW v_d_Leave AS
  SELECT t_d_Leave.*, v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName,
         v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo
  FROM t_d_Leave LEFT JOIN v_b_ConsumerIDCard ON t_d_Leave.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID;
CREATE VIEW v_d_CardRecord AS
  SELECT t_d_CardRecord.*, v_b_Reader.f_ReaderNO AS f_ReaderNO, v_b_Reader.f_ReaderName AS f_ReaderName,
         v_b_Reader.f_ControllerID AS f_ControllerID, v_b_Reader.f_DoorName AS f_DoorName
  FROM t_d_CardRecord LEFT JOIN v_b_Reader ON t_d_CardRecord.f_ReaderID = v_b_Reader.f_ReaderID;
-- ===== views that upgradeDbData creates (its Jet text, written for SQLite) =====
CREATE VIEW v_d_Privilege AS
  SELECT t_d_Privilege.*, v_b_Door.f_ControllerID AS f_ControllerID, v_b_ConsumerIDCard.f_CardNO AS f_CardNO, v_b_Door.f_DoorNO AS f_DoorNO,
         v_b_ConsumerIDCard.f_BeginYMD AS f_BeginYMD, v_b_ConsumerIDCard.f_EndYMD AS f_EndYMD, v_b_ConsumerIDCard.f_GroupName AS f_GroupName,
         v_b_ConsumerIDCard.f_Password AS f_Password, v_b_Door.f_DoorFullName AS f_DoorFullName, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName
  FROM v_b_ConsumerIDCard INNER JOIN (t_d_Privilege INNER JOIN v_b_Door ON t_d_Privilege.f_DoorID = v_b_Door.f_DoorID)
       ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Privilege.f_ConsumerID
  WHERE v_b_Door.f_DoorEnabled = 1;
CREATE VIEW v_d_Privilege_V50 AS
  SELECT DISTINCT b.f_ConsumerID, b.f_ControllerID, b.f_EndYMD, b.f_Password, b.f_CardNO,
         c.f_ControlSegID1, c.f_ControlSegID2, c.f_ControlSegID3, c.f_ControlSegID4
  FROM v_d_Privilege b,
       (SELECT a.f_ConsumerID, a.f_ControllerID,
               sum(iif(a.f_DoorNO='1',a.f_ControlSegID,0)) AS f_ControlSegID1, sum(iif(a.f_DoorNO='2',a.f_ControlSegID,0)) AS f_ControlSegID2,
               sum(iif(a.f_DoorNO='3',a.f_ControlSegID,0)) AS f_ControlSegID3, sum(iif(a.f_DoorNO='4',a.f_ControlSegID,0)) AS f_ControlSegID4
        FROM v_d_Privilege a GROUP BY f_ConsumerID, f_ControllerID) AS c
  WHERE b.f_ConsumerID = c.f_ConsumerID AND b.f_ControllerID = c.f_ControllerID;
CREATE VIEW v_b_Reader4Patrol AS
  SELECT t_b_Door.f_DoorName AS f_DoorName, t_b_Reader.*, t_b_Door.f_DoorName || '-' || t_b_Reader.f_ReaderName AS f_ReaderFullNo
  FROM t_b_Reader INNER JOIN t_b_Door ON t_b_Reader.f_ControllerID = t_b_Door.f_ControllerID
  WHERE substr(t_b_Reader.f_ReaderNO,2,1) = t_b_Door.f_DoorNO;
CREATE VIEW v_b_Patrol_RouteDetail AS
  SELECT t_b_Patrol_RouteDetail.f_Sn AS f_Sn, t_b_Patrol_RouteDetail.f_ReaderID AS f_ReaderID, t_b_Patrol_RouteDetail.f_RouteID AS f_RouteID,
         t_b_Patrol_RouteDetail.f_Interval AS f_Interval, v_b_Reader4Patrol.f_ReaderFullNo AS f_ReaderName
  FROM t_b_Patrol_RouteDetail INNER JOIN v_b_Reader4Patrol ON t_b_Patrol_RouteDetail.f_ReaderID = v_b_Reader4Patrol.f_ReaderID;
CREATE VIEW v_b_Patrol_RouteList AS
  SELECT t_b_Patrol_RouteList.*, v_b_Patrol_RouteDetail.f_ReaderName AS f_ReaderName, v_b_Patrol_RouteDetail.f_Interval AS f_Interval,
         v_b_Patrol_RouteDetail.f_ReaderID AS f_ReaderID, v_b_Patrol_RouteDetail.f_Sn AS f_Sn
  FROM t_b_Patrol_RouteList LEFT JOIN v_b_Patrol_RouteDetail ON t_b_Patrol_RouteList.f_RouteID = v_b_Patrol_RouteDetail.f_RouteID;
CREATE VIEW v_d_CardRecord4Patrol AS
  SELECT DISTINCT t_d_CardRecord.f_ReadDate AS f_ReadDate, t_d_CardRecord.f_Character AS f_Character, t_d_CardRecord.f_ConsumerID AS f_ConsumerID,
         v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO,
         t_d_CardRecord.f_ReaderID AS f_ReaderID, '' AS f_Type
  FROM (t_d_CardRecord LEFT JOIN t_b_Reader ON t_d_CardRecord.f_ReaderID = t_b_Reader.f_ReaderID)
       LEFT JOIN v_b_ConsumerIDCard ON t_d_CardRecord.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID
  WHERE t_b_Reader.f_Patrol = 1 AND v_b_ConsumerIDCard.f_PatrolEnabled = 1;
CREATE VIEW v_d_Patrol_TaskList AS
  SELECT t_d_Patrol_TaskList.*, t_b_Patrol_RouteList.f_RouteName AS f_RouteName, t_b_Patrol_RouteList.f_Description AS f_Description,
         v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName, v_b_ConsumerIDCard.f_GroupName AS f_GroupName
  FROM v_b_ConsumerIDCard INNER JOIN (t_d_Patrol_TaskList LEFT JOIN t_b_Patrol_RouteList ON t_d_Patrol_TaskList.f_RouteID = t_b_Patrol_RouteList.f_RouteID)
       ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Patrol_TaskList.f_ConsumerID;
CREATE VIEW v_d_Patrol_Data AS
  SELECT t_d_Patrol_Data.*, t_b_Consumer.f_ConsumerName AS f_ConsumerName, v_d_Patrol_TaskList.f_RouteName AS f_RouteName,
         v_b_Reader4Patrol.f_ReaderFullNo AS f_ReaderName, v_d_Patrol_TaskList.f_Description AS f_Description
  FROM (v_d_Patrol_TaskList INNER JOIN (v_b_Reader4Patrol INNER JOIN t_d_Patrol_Data ON v_b_Reader4Patrol.f_ReaderID = t_d_Patrol_Data.f_ReaderID)
        ON v_d_Patrol_TaskList.f_TaskID = t_d_Patrol_Data.f_TaskID)
       INNER JOIN t_b_Consumer ON t_d_Patrol_Data.f_ConsumerID = t_b_Consumer.f_ConsumerID;
CREATE VIEW v_d_Patrol_Data4Statistic AS
  SELECT v_d_Patrol_Data.f_ConsumerID AS f_ConsumerID, v_d_Patrol_Data.f_EventDesc AS f_EventDesc, count(v_d_Patrol_Data.f_RecID) AS f_times
  FROM (v_d_Patrol_Data) GROUP BY v_d_Patrol_Data.f_ConsumerID, v_d_Patrol_Data.f_EventDesc;
CREATE VIEW v_d_Patrol_Statistic AS
  SELECT t_d_Patrol_Statistic.*, v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName,
         v_b_ConsumerIDCard.f_GroupName AS f_GroupName
  FROM t_d_Patrol_Statistic INNER JOIN v_b_ConsumerIDCard ON t_d_Patrol_Statistic.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID;
CREATE VIEW v_d_shiftdata AS
  SELECT t_d_ShiftData.*, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName,
         v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo
  FROM v_b_ConsumerIDCard RIGHT JOIN t_d_ShiftData ON v_b_ConsumerIDCard.f_ConsumerID = t_d_ShiftData.f_ConsumerID;
CREATE VIEW v_d_Shift_AttReport AS
  SELECT t_d_Shift_AttReport.*, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName,
         v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo,
         ifnull(f_OnDuty1AttDesc,'') || ifnull(f_OnDuty1CardRecordDesc,'') AS f_Desc1, ifnull(f_OffDuty1AttDesc,'') || ifnull(f_OffDuty1CardRecordDesc,'') AS f_Desc2,
         ifnull(f_OnDuty2AttDesc,'') || ifnull(f_OnDuty2CardRecordDesc,'') AS f_Desc3, ifnull(f_OffDuty2AttDesc,'') || ifnull(f_OffDuty2CardRecordDesc,'') AS f_Desc4,
         ifnull(f_OnDuty3AttDesc,'') || ifnull(f_OnDuty3CardRecordDesc,'') AS f_Desc5, ifnull(f_OffDuty3AttDesc,'') || ifnull(f_OffDuty3CardRecordDesc,'') AS f_Desc6,
         ifnull(f_OnDuty4AttDesc,'') || ifnull(f_OnDuty4CardRecordDesc,'') AS f_Desc7, ifnull(f_OffDuty4AttDesc,'') || ifnull(f_OffDuty4CardRecordDesc,'') AS f_Desc8,
         ifnull(strftime('%Y-%m-%d', f_ShiftDate),'') AS f_ShiftDateShort,
         ifnull(strftime('%H:%M:%S', f_OnDuty1),'') AS f_OnDuty1Short, ifnull(strftime('%H:%M:%S', f_OffDuty1),'') AS f_OffDuty1Short,
         ifnull(strftime('%H:%M:%S', f_OnDuty2),'') AS f_OnDuty2Short, ifnull(strftime('%H:%M:%S', f_OffDuty2),'') AS f_OffDuty2Short,
         ifnull(strftime('%H:%M:%S', f_OnDuty3),'') AS f_OnDuty3Short, ifnull(strftime('%H:%M:%S', f_OffDuty3),'') AS f_OffDuty3Short,
         ifnull(strftime('%H:%M:%S', f_OnDuty4),'') AS f_OnDuty4Short, ifnull(strftime('%H:%M:%S', f_OffDuty4),'') AS f_OffDuty4Short
  FROM v_b_ConsumerIDCard RIGHT JOIN t_d_Shift_AttReport ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Shift_AttReport.f_ConsumerID;
CREATE VIEW v_d_Shift_AttStatistic AS
  SELECT t_d_Shift_AttStatistic.*, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName,
         v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo
  FROM v_b_ConsumerIDCard RIGHT JOIN t_d_Shift_AttStatistic ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Shift_AttStatistic.f_ConsumerID;
CREATE VIEW v_d_ManualCardRecord4Display AS
  SELECT DISTINCT t_d_ManualCardRecord.f_ManualCardRecordID AS f_ManualCardRecordID, t_d_ManualCardRecord.f_ReadDate AS f_ReadDate,
         t_d_ManualCardRecord.f_Character AS f_Character, t_d_ManualCardRecord.f_ConsumerID AS f_ConsumerID, v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo,
         v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO,
         '签到' AS f_Type, t_d_ManualCardRecord.f_Note AS f_Note
  FROM t_d_ManualCardRecord LEFT JOIN v_b_ConsumerIDCard ON t_d_ManualCardRecord.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID;
CREATE VIEW v_b_CameraTriggerSource AS
  SELECT t_b_CameraTriggerSource.f_Id AS f_Id, t_b_CameraTriggerSource.f_CameraId AS f_CameraId, t_b_CameraTriggerSource.f_ReaderID AS f_ReaderID,
         t_b_Camera.f_CameraName AS f_CameraName
  FROM t_b_CameraTriggerSource INNER JOIN t_b_Camera ON t_b_CameraTriggerSource.f_CameraId = t_b_Camera.f_CameraId;

-- ===== seed rows of a fresh install (NULL where the program writes an empty value) =====
-- t_a_SystemParam: 9 holds the database version; 12 holds the fresh-install licence state ('0').
INSERT INTO t_a_SystemParam(f_No,f_Name,f_EName,f_Value,f_Notes) VALUES
 (9,'Database Version','dbVersion','33','V33'),
 (10,NULL,NULL,'100',NULL),
 (11,NULL,NULL,'1',NULL),
 (12,NULL,NULL,'0',NULL),
 (13,NULL,NULL,'1000',NULL),
 (14,NULL,NULL,'2',NULL),
 (15,NULL,NULL,'500',NULL),
 (16,NULL,NULL,'500',NULL),
 (17,NULL,NULL,NULL,NULL),
 (18,'默认串口号2','STR_COMPORT','COM1','V4 串口默认项,用于缺省时处理'),
 (19,'通信监控超时','WatchTimeOut','300','V5-缺省是300ms'),
 (20,'通信监控重试次数','WatchTries','2','V5-缺省是2次'),
 (21,'通信监控重试间隔','WatchTryInterval','100','V5--100ms'),
 (22,'监控图片放大缩小','WatchPictureSizeEnlarge','0.6','V6 -缺省调为0.6, V5 监控时的显示图标--缺省是倍数为1'),
 (23,'监控每门间隔','WatchDoorDelay','300','V5--缺省为不停止, 否则等待一段时间, 主要用在单客户的直接串口访问中[2004/8/28]'),
 (24,'胁迫密码','ForcePassword','889988','V5--可以修改, 但不能为空, 缺省为889988'),
 (25,'已确认为未连接后的重试同期','NotConnectedRetryInterval','2','V8'),
 (26,'未连接的确认次数','NotConnectedTries','2','V8'),
 (27,NULL,NULL,'30',NULL),
 (28,NULL,NULL,'10',NULL),
 (29,NULL,NULL,NULL,NULL),
 (31,NULL,NULL,'4Office',NULL),
 (32,NULL,NULL,'0',NULL),
 (33,NULL,NULL,'8:00:00',NULL),
 (34,NULL,NULL,'18:00:00',NULL),
 (35,NULL,NULL,NULL,NULL),
 (36,NULL,NULL,NULL,NULL),
 (37,NULL,NULL,NULL,NULL),
 (38,NULL,NULL,'V13',NULL),
 (39,NULL,NULL,'120',NULL),
 (40,NULL,NULL,'25',NULL),
 (41,NULL,NULL,NULL,NULL),
 (42,NULL,NULL,NULL,NULL),
 (43,NULL,NULL,NULL,NULL),
 (44,NULL,NULL,'6000',NULL),
 (45,NULL,NULL,'00:00:00',NULL),
 (46,NULL,NULL,'0',NULL),
 (47,NULL,NULL,NULL,NULL),
 (49,NULL,NULL,'0',NULL);

INSERT INTO t_a_Attendence(f_No,f_EName,f_Value,f_Notes) VALUES
 (1,'LateTimeout','5',NULL),(2,'LateAbsenceTimeout','120',NULL),(3,'LateAbsenceDay','0.5',NULL),
 (4,'LeaveTimeout','5',NULL),(5,'LeaveAbsenceTimeout','120',NULL),(6,'LeaveAbsenceDay','0.5',NULL),
 (7,'OvertimeTimeout','60',NULL),(8,'OnDuty0','2004-07-18 08:30:00',NULL),(9,'OffDuty0','2004-07-18 17:30:00',NULL),
 (10,NULL,'2004-07-18 08:30:00',NULL),(11,'OffDuty1','2004-07-18 12:00:00',NULL),(12,'OnDuty2','2004-07-18 13:30:00',NULL),
 (13,NULL,'2004-07-18 17:30:00',NULL),(14,'EveryDayReadCardTimes','2',NULL),(15,'LogCreateReport',NULL,NULL),
 (16,NULL,'60',NULL);

INSERT INTO t_a_Shift_Attendence(f_NO,f_EName,f_Value,f_Notes) VALUES
 (1,'LateTimeout','5','V13-OK 迟到多少分钟以内不算迟到 单位是分钟 缺省是5分钟'),
 (2,'LateAbsenceTimeout','120','V13-UNUSED 迟到多少分钟作旷工 单位是分钟 缺省是120分钟'),
 (3,'LateAbsenceDay','0.5','V13XX 迟到作旷工的天数 单位是天, 缺省是半天'),
 (4,'LeaveTimeout','5','V13 提前多少分钟离开不算迟到 单位是分钟 缺省是5分钟'),
 (5,'LeaveAbsenceTimeout','120','V13-UNUSED 迟到多少分钟作旷工 单位是分钟 缺省是120分钟'),
 (6,'LeaveAbsenceDay','0.5','V13XX 迟到作旷工的天数 单位是天, 缺省是半天[只有0,0.5,1] 0天，半天，1天'),
 (7,'OvertimeTimeout','60','V13 下午下班多少分钟后打卡算加班 单位是分钟 缺省是60分钟'),
 (8,'OnDuty0','2004-07-18 08:30:00','V13XX 两次刷卡上班时间0 上班时间0 缺省是8:30:00==只取用时间部分, 而日期只是为了整个操作方便'),
 (9,'OffDuty0','2004-07-18 17:30:00','V13XX 两次刷卡下班时间0 下班时间0 缺省是17:30:00'),
 (10,NULL,'2004-07-18 08:30:00','V13XX 四次刷卡上班时间1 上班时间1 缺省是08:30:00'),
 (11,NULL,'2004-07-18 12:00:00','V13XX 四次刷卡下班时间1 下班时间1 缺省是12:00:00'),
 (12,'OnDuty2','2004-07-18 13:30:00','V13XX 四次刷卡上班时间2 上班时间2 缺省是13:30:00'),
 (13,NULL,'2004-07-18 17:30:00','V13XX 四次刷卡下班时间2 下班时间2 缺省是17:30:00'),
 (14,NULL,'2','V13XX 每天刷卡次数 缺省是2次，采用两次刷卡上班时间,采用Duty0设置。另一个是四次，采用Duty1,Duty2设置'),
 (15,NULL,NULL,NULL),
 (16,NULL,'60','V13-OK 两次刷卡最小间隔 缺省是60秒'),
 (17,NULL,'60','V13-OK 17最早上班可提早的分钟, 缺省60分钟'),
 (18,'AheadMinutes','60','V13-OK 18普通可提早的分钟, 缺省60分钟'),
 (19,'DelayMinutes','60','V13-OK 19可推迟的分钟, 缺省60分钟'),
 (20,'OvertimeMinutes','360','V13-OK 20可加班的最大时间长度[分钟], 缺省360分钟[相当于6小时]'),
 (21,'tBTowNotReadAsAbsence','0','V13-UNUSED 21上下班两次都未读卡则作为旷工, 时间以计划时间差为准, 缺省是0, 否则设为1'),
 (22,'minShifDiffByMinute','5','V13-UNUSED 22最小的班次点的时间间隔, 缺省是5分钟');

INSERT INTO t_a_Holiday(f_NO,f_Name,f_EName,f_Value,f_Value1,f_Value2,f_Value3,f_Type) VALUES
 (1,'星期六','Saturday','0',NULL,NULL,NULL,'1'),
 (2,'星期日','Sunday','0',NULL,NULL,NULL,'1'),
 (3,'元旦','NewYearDay','1-1','上午','1-1','下午','2'),
 (4,'五一劳动节','LaborDay','5-1','上午','5-3','下午','2'),
 (5,'国庆','NationalDay','10-1','上午','10-3','下午','2');
INSERT INTO t_a_HolidayType(f_HolidayType) VALUES ('出差'),('病假'),('事假'),('年休假');

INSERT INTO t_s_FunctionOption(f_No,f_Name,f_Value,f_StrValue,f_Note) VALUES
 (1,'是否启用电梯控制',0,NULL,NULL),(2,'是否启用项目版本',0,NULL,NULL),(3,'刷卡是否发送蜂鸣指令',0,NULL,NULL),
 (4,'快速模式下自动隐藏主菜单设置',0,NULL,NULL),(5,NULL,0,NULL,NULL),(6,'启用验证码',0,NULL,NULL),(7,'启用口令',0,NULL,NULL),(8,NULL,0,NULL,NULL),
 (9,'启用消防及联动',0,NULL,'V5--1表示启用,0表示不启用'),(10,'显示报警',0,NULL,'1表示启用,0表示不启用'),(11,'显示故障',0,NULL,'1表示启用,0表示不启用'),
 (12,'运行信息写入日志',0,NULL,'主要是实时监控中的运行信息'),(13,'记录按钮操作',0,NULL,NULL),(14,'记录报警故障事件',0,NULL,NULL),
 (15,NULL,0,NULL,'V5 启用任务列表'),(16,'启用开门密码',0,NULL,'V5 启用开门密码[只用密码就可开门'),(17,'启用日志查询',0,NULL,'V6 查询日志和运行信息'),
 (18,'启用TCPIP--Activate TCPIP',0,NULL,'V8'),
 (19,NULL,0,NULL,NULL),(20,NULL,0,NULL,NULL),(21,NULL,1,NULL,NULL),(22,NULL,1,NULL,NULL),(23,NULL,1,NULL,NULL),
 (24,NULL,0,NULL,NULL),(25,NULL,0,NULL,NULL),(26,NULL,0,NULL,NULL),(27,NULL,0,NULL,NULL),(28,NULL,0,NULL,NULL),(29,NULL,0,NULL,NULL),
 (30,NULL,0,NULL,NULL),(31,NULL,0,NULL,NULL),(32,NULL,0,NULL,NULL),(33,NULL,0,NULL,NULL),(34,NULL,0,NULL,NULL),(35,NULL,0,NULL,NULL),
 (36,NULL,0,NULL,NULL),(37,NULL,0,NULL,NULL),(38,NULL,0,NULL,NULL),(39,NULL,0,NULL,NULL),(40,NULL,0,NULL,NULL),(41,NULL,0,NULL,NULL),
 (42,NULL,0,NULL,NULL),(43,NULL,0,NULL,NULL),(44,NULL,0,NULL,NULL);

INSERT INTO t_b_MealSetup(f_ID,f_Value,f_BeginHMS,f_EndHMS,f_ParamVal) VALUES
 (1,0,NULL,NULL,60),
 (2,1,'1899-12-30 04:00:00','1899-12-30 09:59:00',0),
 (3,1,'1899-12-30 10:00:00','1899-12-30 15:59:00',0),
 (4,1,'1899-12-30 16:00:00','1899-12-30 21:59:00',0),
 (5,1,'1899-12-30 22:00:00','1899-12-30 03:59:00',0);

-- operators: the only default set in the code is dfrmDbmanage "restore defaults" (no 'admin' literal exists anywhere)
INSERT INTO t_s_Operator(f_OperatorName,f_Password,f_Privilege) VALUES
 ('t1','123','操作员'),('t2','123','管理员'),('t3','123','高级管理员'),('abc','123','高级管理员'),('wg','1234','高级管理员');
-- permission template rows (f_OperatorID = 0): 1..27 the functions frmMainMj._privilegeLoad and the screens read, in its order; 71..83 those of the upgrade code
INSERT INTO t_s_OperatorMode(f_OperatorID,f_FunctionEName,f_FunctionName,f_Read,f_Write,f_FullControl,f_Type,f_SerialNo,f_Note) VALUES
 (0,'frmControllers',NULL,1,1,1,0,1,NULL),(0,'frmGroups',NULL,1,1,1,0,2,NULL),(0,'frmConsumers',NULL,1,1,1,0,3,NULL),(0,'frmControlSegs',NULL,1,1,1,0,4,NULL),
 (0,'frmPrivilege',NULL,1,1,1,0,5,NULL),(0,'dfrmWorkShedule',NULL,1,1,1,0,6,NULL),(0,'dfrmHolidaySet',NULL,1,1,1,0,7,NULL),(0,'frmLeave',NULL,1,1,1,0,8,NULL),
 (0,'frmManualCardRecords',NULL,1,1,1,0,9,NULL),(0,'frmTotalControl',NULL,1,1,1,0,10,NULL),(0,'frmDoorInfo',NULL,1,1,1,0,11,NULL),(0,'frmAdjustTime',NULL,1,1,1,0,12,NULL),
 (0,'frmSend',NULL,1,1,1,0,13,NULL),(0,'frmWatch',NULL,1,1,1,0,14,NULL),(0,'frmGetCardRecords',NULL,1,1,1,0,15,NULL),(0,'frmCardRecords',NULL,1,1,1,0,16,NULL),
 (0,'frmAttendenceData',NULL,1,1,1,0,17,NULL),(0,'dfrmCardLostRegister',NULL,1,1,1,0,18,NULL),(0,'dfrmInputPassword',NULL,1,1,1,0,19,NULL),(0,'dfrmOperators',NULL,1,1,1,2,20,NULL),
 (0,'dfrmDbCompact',NULL,1,1,1,0,21,NULL),(0,'dfrmDbDelCardRecord',NULL,1,1,1,0,22,NULL),(0,'dfrmOption',NULL,1,1,1,0,23,NULL),(0,'dfrmDbmanage',NULL,1,1,1,0,24,NULL),
 (0,'dfrmHolidayType',NULL,1,1,1,0,25,NULL),(0,'frmAttStatistic',NULL,1,1,1,0,26,NULL),(0,'frmPatrolRoutes',NULL,1,1,1,0,27,NULL),
 (0,'dfrmShiftRule',NULL,1,1,1,0,71,NULL),(0,'frmShiftSet',NULL,1,1,1,0,72,NULL),(0,'frmShiftData',NULL,1,1,1,0,73,NULL),
 (0,'frmRemoteOpenDoor',NULL,1,1,1,0,74,NULL),(0,'dfrmWarnSet',NULL,1,1,1,1,75,NULL),(0,'dfrmControllerPassword',NULL,1,1,1,2,76,NULL),
 (0,'dfrmControllerOtherSet_1',NULL,1,1,1,1,77,NULL),(0,'dfrmControllerOtherSet_2',NULL,1,1,1,1,78,NULL),
 (0,'dfrmControllerOtherSet_3',NULL,1,1,1,1,79,NULL),(0,'dfrmControllerOtherSet_4',NULL,1,1,1,1,80,NULL),
 (0,'dfrmCameraManage',NULL,1,1,1,2,81,NULL),(0,'dfrmGetRecordTaskList',NULL,1,1,1,1,82,NULL),
 (0,'dfrmUploadPrivilegeTaskList',NULL,1,1,1,1,83,NULL);
-- per-operator copies, exactly as dfrmDbmanage / dfrmOperatorEdit do it
INSERT INTO t_s_OperatorMode ( f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Note, f_Type,f_SerialNo, f_OperatorID )
 SELECT t_s_OperatorMode.f_FunctionEName, t_s_OperatorMode.f_FunctionName, t_s_OperatorMode.f_Read, t_s_OperatorMode.f_Write, t_s_OperatorMode.f_FullControl,
        t_s_OperatorMode.f_Note, t_s_OperatorMode.f_Type, t_s_OperatorMode.f_SerialNo, t_s_Operator.f_OperatorID AS f_OperatorID
 FROM t_s_OperatorMode,t_s_Operator WHERE (((t_s_OperatorMode.f_OperatorID)=0));
