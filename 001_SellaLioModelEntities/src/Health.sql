-- Health database: the tables, join tables, service log, SMS tables and stored procedures that the back end
-- uses, in MariaDB's dialect (reached through the SQL Server stand-in). Table names are the entity names.
SET FOREIGN_KEY_CHECKS = 0;

CREATE TABLE `tblServiceLog` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Type` VARCHAR(50) NULL,
  `Date` VARCHAR(50) NULL,
  `MethodName` VARCHAR(255) NULL,
  `Message` TEXT NULL,
  `Source` TEXT NULL,
  `TerminalId` INT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `T_SMS_Template_Group` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Name` VARCHAR(256) NOT NULL,
  `Query` TEXT NULL,
  `Message_Template` TEXT NOT NULL,
  `Tel_Field` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblHospital` (
  `hospitalId` INT NOT NULL AUTO_INCREMENT,
  `hospitalName` VARCHAR(255) NULL,
  `hospitalDescription` TEXT NULL,
  `hospitalIcon` VARCHAR(255) NULL,
  `reserveLink` VARCHAR(255) NULL,
  `TerminalId` INT NOT NULL DEFAULT 0,
  `Priority` INT NULL,
  PRIMARY KEY (`hospitalId`)
);
CREATE TABLE `tblHISUser` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Name` VARCHAR(255) NULL,
  `Username` VARCHAR(255) NULL,
  `Password` VARCHAR(255) NULL,
  `HospitalId` INT NULL,
  `Description` TEXT NULL,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_tblHISUser_tblHospital` FOREIGN KEY (`HospitalId`) REFERENCES `tblHospital` (`hospitalId`)
);
CREATE TABLE `tblDrug` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Code` VARCHAR(255) NULL,
  `Name` VARCHAR(255) NULL,
  `Description` TEXT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblUser` (
  `userId` INT NOT NULL AUTO_INCREMENT,
  `userName` VARCHAR(255) NULL,
  `hashedPassword` VARCHAR(255) NULL,
  `confirmed` TINYINT(1) NULL,
  `registerDate` VARCHAR(255) NULL,
  `lastLogin` VARCHAR(255) NULL,
  `Email` VARCHAR(255) NULL,
  `NationalCode` VARCHAR(255) NULL,
  `ConfirmCode` VARCHAR(255) NULL,
  `ConfirmCreateDate` DATETIME(3) NULL,
  `bk_username` VARCHAR(255) NULL,
  `reportpass` VARCHAR(255) NULL,
  `Disabled` TINYINT(1) NULL,
  `DefaultClinicId` INT NULL,
  PRIMARY KEY (`userId`)
);
CREATE TABLE `tblRole` (
  `roleId` INT NOT NULL AUTO_INCREMENT,
  `roleName` VARCHAR(255) NULL,
  `roleDescription` TEXT NULL,
  `roleType` INT NULL,
  PRIMARY KEY (`roleId`)
);
CREATE TABLE `tblUserProfile` (
  `profileId` INT NOT NULL AUTO_INCREMENT,
  `firstName` VARCHAR(255) NULL,
  `lastName` VARCHAR(255) NULL,
  `phoneNumber` VARCHAR(255) NULL,
  `userId` INT NOT NULL DEFAULT 0,
  `userImage` VARCHAR(255) NULL,
  `userCity` VARCHAR(255) NULL,
  `userProvince` VARCHAR(255) NULL,
  `userGender` TINYINT(1) NULL,
  `birthDay` VARCHAR(255) NULL,
  `BloodType` VARCHAR(255) NULL,
  `MobileConfirmed` TINYINT(1) NOT NULL DEFAULT 0,
  `CityId` INT NULL,
  `Location` TEXT NULL,
  `TypeId` INT NOT NULL DEFAULT 0,
  `Phone_bk` VARCHAR(255) NULL,
  `LastInsuranceId` INT NULL,
  `ReferralCode` VARCHAR(255) NULL,
  PRIMARY KEY (`profileId`),
  CONSTRAINT `FK_tblUserProfile_tblUser` FOREIGN KEY (`userId`) REFERENCES `tblUser` (`userId`)
);
CREATE TABLE `tblDoctor` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `FirstName` VARCHAR(255) NULL,
  `LastName` VARCHAR(255) NULL,
  `NationalCode` VARCHAR(255) NULL,
  `PhoneNumber` VARCHAR(255) NULL,
  `Gender` TINYINT(1) NOT NULL DEFAULT 0,
  `CityId` INT NOT NULL DEFAULT 0,
  `SpecialtyId` INT NOT NULL DEFAULT 0,
  `SpecialtyLevelId` INT NOT NULL DEFAULT 0,
  `DoctorateNum` VARCHAR(255) NULL,
  `Description` TEXT NULL,
  `MedicalHistoryYears` INT NULL,
  `IsFacultyMember` TINYINT(1) NOT NULL DEFAULT 0,
  `IsProfessor` TINYINT(1) NOT NULL DEFAULT 0,
  `IsActiveConsultant` TINYINT(1) NOT NULL DEFAULT 0,
  `IsActiveReserve` TINYINT(1) NOT NULL DEFAULT 0,
  `IsActiveHomecare` TINYINT(1) NOT NULL DEFAULT 0,
  `UserId` INT NULL,
  `ImageUrl` TEXT NULL,
  `DocumentUrl` TEXT NULL,
  `CreateDate` DATETIME(3) NULL,
  `ModifiedDate` DATETIME(3) NULL,
  `ModifyByUserId` INT NULL,
  `ModifyBySelf` TINYINT(1) NOT NULL DEFAULT 0,
  `Darmangah_DoctorID` INT NULL,
  `Tags` TEXT NULL,
  `Sh_Nezam` VARCHAR(255) NULL,
  `UserName` VARCHAR(255) NULL,
  `Password` VARCHAR(255) NULL,
  `PrefixId` INT NULL,
  `SecondSpecialtyId` INT NULL,
  `SecondSpecialtyLevelId` INT NULL,
  `SpecialtyArea` VARCHAR(255) NULL,
  `OfficeAddress` TEXT NULL,
  `OfficePhones` VARCHAR(255) NULL,
  `OfficeWorkHours` VARCHAR(255) NULL,
  `old_teb20_id` INT NULL,
  `LatinName` VARCHAR(255) NULL,
  `tempClinicId` INT NULL,
  `DuplicateDoctorId` INT NULL,
  `DescriptionSeo` TEXT NULL,
  `Deleted` TINYINT(1) NULL,
  `DeleteReason` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `resClinic` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Title` VARCHAR(255) NULL,
  `CityId` INT NOT NULL DEFAULT 0,
  `Address` TEXT NULL,
  `PhoneNumber` VARCHAR(255) NULL,
  `WorkingHours` VARCHAR(255) NULL,
  `Description` TEXT NULL,
  `HospitalId` INT NOT NULL DEFAULT 0,
  `ImageUrl` TEXT NULL,
  `OrganizationId` VARCHAR(255) NULL,
  `IsSepasActivated` TINYINT(1) NOT NULL DEFAULT 0,
  `EnableCalendar` TINYINT(1) NOT NULL DEFAULT 0,
  `ChooseAppointmentEnabled` TINYINT(1) NOT NULL DEFAULT 0,
  `Gravity` INT NOT NULL DEFAULT 0,
  `AppointmentGenerateDays` INT NOT NULL DEFAULT 0,
  `IpClinicReserveQuota` INT NOT NULL DEFAULT 0,
  `IpDoctorReserveQuota` INT NOT NULL DEFAULT 0,
  `Tags` TEXT NULL,
  `Location` TEXT NULL,
  `CumulativePayment` TINYINT(1) NOT NULL DEFAULT 0,
  `SiteShareAmount` BIGINT NOT NULL DEFAULT 0,
  `SetTimeWork` TINYINT(1) NULL,
  `LatinName` VARCHAR(255) NULL,
  `DescriptionSeo` TEXT NULL,
  `IsGov` TINYINT(1) NULL,
  `SmsPanelId` INT NOT NULL DEFAULT 0,
  `ActiveWizard` INT NULL,
  `IpFarakhan` VARCHAR(255) NULL,
  `IsActiveTicket` TINYINT(1) NOT NULL DEFAULT 0,
  `SiteShareAmount_bak` BIGINT NULL,
  `ShareAmountSecond` BIGINT NOT NULL DEFAULT 0,
  `ShareBankAccountId` INT NULL,
  `TicketProtocolType` TINYINT(1) NOT NULL DEFAULT 0,
  `EnableSpecialVisitCostFetch` TINYINT(1) NOT NULL DEFAULT 0,
  `PostalCode` VARCHAR(255) NULL,
  `EconomicNumber` VARCHAR(255) NULL,
  `RecordNumber` VARCHAR(255) NULL,
  `NationalNumber` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `resClinicDoctor` (
  `ClinicId` INT NOT NULL DEFAULT 0,
  `DoctorId` INT NOT NULL DEFAULT 0,
  `IsActive` TINYINT(1) NOT NULL DEFAULT 0,
  `id` INT NOT NULL AUTO_INCREMENT,
  `IsActive2` TINYINT(1) NULL,
  PRIMARY KEY (`id`),
  CONSTRAINT `FK_resClinicDoctor_tblDoctor` FOREIGN KEY (`DoctorId`) REFERENCES `tblDoctor` (`Id`)
);
CREATE TABLE `resShift` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `ClinicId` INT NOT NULL DEFAULT 0,
  `Title` VARCHAR(255) NULL,
  `FromTime` TIME(3) NOT NULL DEFAULT '00:00:00',
  `ToTime` TIME(3) NOT NULL DEFAULT '00:00:00',
  `PrintNote` TEXT NULL,
  `IsActive` TINYINT(1) NOT NULL DEFAULT 0,
  `Priority` INT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `resDoctorAppointment` (
  `Id` BIGINT NOT NULL AUTO_INCREMENT,
  `ClinicId` INT NOT NULL DEFAULT 0,
  `DoctorId` INT NOT NULL DEFAULT 0,
  `DoctorateNumber` VARCHAR(255) NULL,
  `ReserveTypeId` INT NOT NULL DEFAULT 0,
  `ShiftId` INT NOT NULL DEFAULT 0,
  `WeekDayId` INT NOT NULL DEFAULT 0,
  `AppointmentDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `TimeFrom` TIME(3) NOT NULL DEFAULT '00:00:00',
  `TimeTo` TIME(3) NOT NULL DEFAULT '00:00:00',
  `AppointmentNumber` INT NOT NULL DEFAULT 0,
  `TrackingNumber` VARCHAR(255) NULL,
  `CreateDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `StartDate` DATETIME(3) NULL,
  `StatusId` INT NOT NULL DEFAULT 0,
  `ServiceTypeId` INT NOT NULL DEFAULT 0,
  `ExpiryDate` DATETIME(3) NULL,
  `IsSynced` TINYINT(1) NOT NULL DEFAULT 0,
  `StatusId2` INT NULL,
  `DoctorWorktimeTypeId` INT NOT NULL DEFAULT 0,
  `SepasSendDate` DATETIME(3) NULL,
  `ClinicTitle` VARCHAR(255) NULL,
  `DoctorFullName` VARCHAR(255) NULL,
  `ReserveTypeTitle` VARCHAR(255) NULL,
  `ServiceTypeTitle` VARCHAR(255) NULL,
  `ShiftTitle` VARCHAR(255) NULL,
  `WeekdayTitle` VARCHAR(255) NULL,
  `OldDoctorId` INT NULL,
  `ErrorMsg` TEXT NULL,
  `LastDateSepasCheckedGet` DATETIME(3) NULL,
  `SepasStatusId` INT NULL,
  `ChangeStatusDate` DATETIME(3) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `resReserveInfoTransaction` (
  `Id` BIGINT NOT NULL AUTO_INCREMENT,
  `UserId` INT NULL,
  `NationalCode` VARCHAR(255) NULL,
  `FirstName` VARCHAR(255) NULL,
  `LastName` VARCHAR(255) NULL,
  `FatherName` VARCHAR(255) NULL,
  `TellNumber` VARCHAR(255) NULL,
  `Address` TEXT NULL,
  `PostalCode` VARCHAR(255) NULL,
  `Disease` TEXT NULL,
  `InsuranceId` INT NULL,
  `InsuranceNumber` VARCHAR(255) NULL,
  `ReserveDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `DoctorId` INT NULL,
  `CreateDateTime` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `IpAddress` TEXT NULL,
  `CityId` INT NULL,
  `Cost` BIGINT NULL,
  `ReserveTypeId` INT NOT NULL DEFAULT 0,
  `ShiftId` INT NOT NULL DEFAULT 0,
  `TerminalId` INT NULL,
  `BankRequestKey` VARCHAR(255) NULL,
  `WeekDayId` TINYINT UNSIGNED NULL,
  `TicketNumber` INT NULL,
  `ModifiedDate` DATETIME(3) NULL,
  `BirthDate` VARCHAR(255) NULL,
  `UserEnvironment` TEXT NULL,
  `ServiceTypeId` INT NOT NULL DEFAULT 0,
  `AppointmentId` BIGINT NULL,
  `HID` VARCHAR(255) NULL,
  `ReferalID` VARCHAR(255) NULL,
  `WorkTimeId` INT NULL,
  `TestId` INT NULL,
  `IsCheckInsurance` TINYINT(1) NULL,
  `SupplementaryInsuranceId` INT NULL,
  `PaymentPending` TINYINT(1) NOT NULL DEFAULT 0,
  `FinalSuccessFlag` TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblTransaction` (
  `Id` BIGINT NOT NULL AUTO_INCREMENT,
  `UserId` INT NOT NULL DEFAULT 0,
  `PaidPrice` BIGINT NOT NULL DEFAULT 0,
  `CreditAmount` BIGINT NOT NULL DEFAULT 0,
  `Discount` BIGINT NULL,
  `CouponId` INT NULL,
  `CreateDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `TypeId` INT NULL,
  `TerminalId` INT NULL,
  `TrackingCode` VARCHAR(255) NULL,
  `ServiceTypeId` INT NOT NULL DEFAULT 0,
  `ResTransactionId` BIGINT NULL,
  `CreditUsed` TINYINT(1) NOT NULL DEFAULT 0,
  `ClinicId` INT NULL,
  `UpdateAmoutDate` DATETIME(3) NULL,
  `PaidZeroAmount` TINYINT(1) NULL,
  `OldCreateDate` DATETIME(3) NULL,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_tblTransaction_resReserveInfoTransaction` FOREIGN KEY (`ResTransactionId`) REFERENCES `resReserveInfoTransaction` (`Id`)
);
CREATE TABLE `tblPayment` (
  `Id` BIGINT NOT NULL AUTO_INCREMENT,
  `TransactionId` BIGINT NOT NULL DEFAULT 0,
  `Amount` BIGINT NOT NULL DEFAULT 0,
  `IsPaid` TINYINT(1) NOT NULL DEFAULT 0,
  `PaymentDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `Commission` BIGINT NOT NULL DEFAULT 0,
  `GId` VARCHAR(255) NULL,
  `ChnagedAmountManually` TINYINT(1) NULL,
  `CommissionSecond` BIGINT NULL,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_tblPayment_tblTransaction` FOREIGN KEY (`TransactionId`) REFERENCES `tblTransaction` (`Id`)
);
CREATE TABLE `emrAdmission` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `HospitalId` INT NOT NULL DEFAULT 0,
  `ClinicId` INT NOT NULL DEFAULT 0,
  `UserId` INT NOT NULL DEFAULT 0,
  `HID` VARCHAR(255) NULL,
  `InsuranceId` INT NULL,
  `AdmissionDateEn` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `AdmissionDateFa` VARCHAR(255) NULL,
  `AdmissionType_CodeId` INT NOT NULL DEFAULT 0,
  `AttendingDoctorId` INT NOT NULL DEFAULT 0,
  `AdmittingDoctorId` INT NULL,
  `ReferringDoctorId` INT NULL,
  `MedicalRecordNumber` VARCHAR(255) NULL,
  `ReasonForEncounter_CodeId` INT NULL,
  `CreateDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `ResTransactionId` BIGINT NULL,
  `Canceled` TINYINT(1) NOT NULL DEFAULT 0,
  `FirstName` VARCHAR(255) NULL,
  `LastName` VARCHAR(255) NULL,
  `PhoneNumber` VARCHAR(255) NULL,
  `NationalCode` VARCHAR(255) NULL,
  `BirthDate` VARCHAR(255) NULL,
  `Gender` TINYINT(1) NULL,
  `Province` VARCHAR(255) NULL,
  `City` VARCHAR(255) NULL,
  `BloodType` VARCHAR(255) NULL,
  `TypeId` INT NULL,
  `End_Visit` TINYINT(1) NULL,
  `IS_Erja_Salamat` TINYINT(1) NULL,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_emrAdmission_resReserveInfoTransaction` FOREIGN KEY (`ResTransactionId`) REFERENCES `resReserveInfoTransaction` (`Id`),
  CONSTRAINT `FK_emrAdmission_tblUser` FOREIGN KEY (`UserId`) REFERENCES `tblUser` (`userId`)
);
CREATE TABLE `tblEfileSubject` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `subjectDate` VARCHAR(255) NULL,
  `subjectDateEn` DATETIME(3) NULL,
  `subjectTypeId` INT NOT NULL DEFAULT 0,
  `subjectTitle` VARCHAR(255) NULL,
  `userId` INT NULL,
  `FirstName` VARCHAR(255) NULL,
  `LastName` VARCHAR(255) NULL,
  `PhoneNumber` VARCHAR(255) NULL,
  `NationalCode` VARCHAR(255) NULL,
  `doctorId` INT NULL,
  `HospitalId` INT NULL,
  `DiagnosisId` INT NULL,
  `CreateDateEn` DATETIME(3) NULL,
  `CreateTime` TIME(3) NULL,
  `CreateDateFa` VARCHAR(255) NULL,
  `AdmissionId` INT NULL,
  `BirthDate` VARCHAR(255) NULL,
  `Gender` TINYINT(1) NULL,
  `Province` VARCHAR(255) NULL,
  `City` VARCHAR(255) NULL,
  `BloodType` VARCHAR(255) NULL,
  `FileUrl` TEXT NULL,
  `IntroducedHospId` INT NULL,
  `ImageUrl` TEXT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEfileDetail` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `description` TEXT NULL,
  `efileSubjectId` INT NOT NULL DEFAULT 0,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_tblEfileDetail_tblEfileSubject` FOREIGN KEY (`efileSubjectId`) REFERENCES `tblEfileSubject` (`Id`)
);
CREATE TABLE `tblEFileDrug` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `SubjectId` INT NOT NULL DEFAULT 0,
  `DrugId` INT NULL,
  `Count` INT NULL,
  `Consumption` TEXT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEFileExamResult` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `EFileSubjectId` INT NOT NULL DEFAULT 0,
  `Code` VARCHAR(255) NULL,
  `Name` VARCHAR(255) NULL,
  `Value` TEXT NULL,
  `Unit` VARCHAR(255) NULL,
  `ReferenceValue` TEXT NULL,
  `Description` TEXT NULL,
  `TypeId` INT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEfilePatientAdmission` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `EFileSubjectId` INT NULL,
  `CreateDate` VARCHAR(255) NULL,
  `CreateTime` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEfilePatientDischarge` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `EFileSubjectId` INT NULL,
  `CreateDate` VARCHAR(255) NULL,
  `CreateTime` VARCHAR(255) NULL,
  `AddToFollowUp` TINYINT(1) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEfileDiagnosi` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `EfileSubjectId` INT NOT NULL DEFAULT 0,
  `ICDCode` VARCHAR(255) NULL,
  `ICDType` VARCHAR(255) NULL,
  `ICDName` VARCHAR(255) NULL,
  `Severity` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`),
  CONSTRAINT `FK_tblEfileDiagnosi_tblEfileSubject` FOREIGN KEY (`EfileSubjectId`) REFERENCES `tblEfileSubject` (`Id`)
);
CREATE TABLE `tblEFileDicom` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `EFileSubjectId` INT NOT NULL DEFAULT 0,
  `UrlFile` TEXT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblEfileSession` (
  `Id` VARCHAR(255) NOT NULL,
  `SubjectId` INT NOT NULL DEFAULT 0,
  `NationalCode` VARCHAR(255) NULL,
  `doctorId` INT NOT NULL DEFAULT 0,
  `HospitalId` INT NOT NULL DEFAULT 0,
  `IntroducedHospId` INT NULL,
  `CreateDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `ExpireDate` DATETIME(3) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblSepasIcdFa` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Code` VARCHAR(255) NULL,
  `Value` TEXT NULL,
  `ParentCode` VARCHAR(255) NULL,
  `CreationDate` DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  `ModificationDate` DATETIME(3) NULL,
  `Version` VARCHAR(255) NULL,
  `Deleted` VARCHAR(255) NULL,
  `TerminologyId` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblDiagnosi` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Title` VARCHAR(255) NULL,
  `ICDCode` VARCHAR(255) NULL,
  `HospitalId` INT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblSepasCode` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Value` TEXT NULL,
  `Code` VARCHAR(255) NULL,
  `TerminologyID` VARCHAR(255) NULL,
  `Type` VARCHAR(255) NULL,
  `Priority` INT NULL,
  `srvType` VARCHAR(255) NULL,
  `parGrpCode` VARCHAR(255) NULL,
  `isDeleted` TINYINT(1) NULL,
  `srvBimSw` VARCHAR(255) NULL,
  `wsSrvCode` VARCHAR(255) NULL,
  `otherValue` TEXT NULL,
  `CreateDate` DATETIME(3) NULL,
  `search` TEXT NULL,
  `GenericCode` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblPostDiagnosisSepa` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `DiagnosisId` INT NULL,
  `SepasCode` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblPostDiagnosisPatient` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `PostDiagnosisId` INT NULL,
  `NationalCode` VARCHAR(255) NULL,
  `Token` VARCHAR(255) NULL,
  `CreateDate` DATETIME(3) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `Sepas_HIS_Code` (
  `CoddingSystem` INT NOT NULL DEFAULT 0,
  `SepasCode` VARCHAR(255) NOT NULL,
  `HISCode` VARCHAR(255) NULL,
  `Sepas_Name` VARCHAR(255) NULL,
  `HIS_Name` VARCHAR(255) NULL,
  PRIMARY KEY (`CoddingSystem`, `SepasCode`)
);
CREATE TABLE `T_SMS_WebService_Setting` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Username` VARCHAR(255) NULL,
  `Password` VARCHAR(255) NULL,
  `SenderNumber` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `T_SMS_Ready_To_Send` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `Tel` VARCHAR(255) NULL,
  `Message` TEXT NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `T_SMS_Sent_Archive` (
  `Id` INT NOT NULL AUTO_INCREMENT,
  `C_User` INT NOT NULL DEFAULT 0,
  `Date` VARCHAR(255) NULL,
  `Time` VARCHAR(255) NULL,
  `From` VARCHAR(255) NULL,
  `To` VARCHAR(255) NULL,
  `Message` TEXT NULL,
  `RecId` VARCHAR(255) NULL,
  PRIMARY KEY (`Id`)
);
CREATE TABLE `tblDoctorHospital` (
  `DoctorId` INT NOT NULL,
  `HospitalId` INT NOT NULL,
  PRIMARY KEY (`DoctorId`, `HospitalId`),
  CONSTRAINT `FK_tblDoctorHospital_tblDoctor` FOREIGN KEY (`DoctorId`) REFERENCES `tblDoctor` (`Id`),
  CONSTRAINT `FK_tblDoctorHospital_tblHospital` FOREIGN KEY (`HospitalId`) REFERENCES `tblHospital` (`hospitalId`)
);
CREATE TABLE `tblUserRole` (
  `UserId` INT NOT NULL,
  `RoleId` INT NOT NULL,
  PRIMARY KEY (`UserId`, `RoleId`),
  CONSTRAINT `FK_tblUserRole_tblUser` FOREIGN KEY (`UserId`) REFERENCES `tblUser` (`userId`),
  CONSTRAINT `FK_tblUserRole_tblRole` FOREIGN KEY (`RoleId`) REFERENCES `tblRole` (`roleId`)
);

SET FOREIGN_KEY_CHECKS = 1;

-- A stored function's value keeps the declared type in a result set (a COUNT or an arithmetic result
-- would come out as BIGINT), so the procedures give their computed columns the types the callers read.
CREATE FUNCTION `Fn_Int`(v BIGINT) RETURNS INT DETERMINISTIC RETURN v;
CREATE FUNCTION `Fn_BigInt`(v BIGINT) RETURNS BIGINT DETERMINISTIC RETURN v;
CREATE FUNCTION `Fn_TinyInt`(v INT) RETURNS TINYINT UNSIGNED DETERMINISTIC RETURN v;

DELIMITER $$
-- Persian (solar hijri) date of a day as yyyy/mm/dd.
CREATE FUNCTION `Fn_PersianDate`(d DATE) RETURNS VARCHAR(10) DETERMINISTIC
BEGIN
  DECLARE days INT DEFAULT TO_DAYS(d) + 355667;
  DECLARE jy, jm, jd INT;
  SET jy = -1595 + 33 * (days DIV 12053), days = days MOD 12053;
  SET jy = jy + 4 * (days DIV 1461), days = days MOD 1461;
  IF days > 365 THEN SET jy = jy + (days - 1) DIV 365, days = (days - 1) MOD 365; END IF;
  IF days < 186 THEN SET jm = 1 + days DIV 31, jd = 1 + days MOD 31;
  ELSE SET jm = 7 + (days - 186) DIV 30, jd = 1 + (days - 186) MOD 30; END IF;
  RETURN CONCAT(jy, '/', LPAD(jm, 2, '0'), '/', LPAD(jd, 2, '0'));
END$$

CREATE PROCEDURE `Sp_AddServiceLog`(IN `Type` VARCHAR(50), IN `Date` VARCHAR(50), IN `MethodName` VARCHAR(255),
  IN `Message` TEXT, IN `Source` TEXT, IN `TerminalId` INT)
BEGIN
  INSERT INTO `tblServiceLog` (`Type`, `Date`, `MethodName`, `Message`, `Source`, `TerminalId`)
  VALUES (`Type`, `Date`, `MethodName`, `Message`, `Source`, `TerminalId`);
END$$

CREATE PROCEDURE `Sp_GetHospital`()
BEGIN
  SELECT h.`hospitalId`, h.`hospitalName`, h.`TerminalId` FROM `tblHospital` h ORDER BY h.`hospitalId`;
END$$

-- The clinic doctor's free appointments (status 0 or 1) from today up to Days days ahead, of ServiceTypeId and
-- ReserveTypeId where they are not 0, nearest first; id is the appointment's id, AppointmentNumber its number.
CREATE PROCEDURE `Sp_Reserve_GetDoctorNearestScheduleToday`(IN `ClinicId` INT, IN `DoctorId` INT, IN `ServiceTypeId` INT,
  IN `Days` INT, IN `ReserveTypeId` INT)
BEGIN
  SELECT a.`Id` AS `id`, a.`DoctorWorktimeTypeId` AS `worktimeTypeId`, DATE_FORMAT(a.`AppointmentDate`, '%Y-%m-%d') AS `dateEn`,
    Fn_PersianDate(a.`AppointmentDate`) AS `dateFa`,
    Fn_Int(COUNT(*) OVER (PARTITION BY a.`AppointmentDate`, a.`ShiftId`)) AS `emptySpots`, a.`AppointmentNumber`,
    a.`ShiftId` AS `shiftId`, a.`DoctorId` AS `doctorId`, Fn_TinyInt(a.`WeekDayId`) AS `weekDayId`,
    IFNULL(a.`WeekdayTitle`, '') AS `weekDay`,
    Fn_Int((SELECT COUNT(*) FROM `resDoctorAppointment` x WHERE x.`ClinicId` = a.`ClinicId` AND x.`DoctorId` = a.`DoctorId`
      AND x.`ShiftId` = a.`ShiftId` AND x.`AppointmentDate` = a.`AppointmentDate`)) AS `allReserveMax`,
    IFNULL(s.`PrintNote`, '') AS `description`, a.`ClinicId` AS `clinicId`, IFNULL(a.`ShiftTitle`, s.`Title`) AS `shiftTitle`,
    a.`ServiceTypeId` AS `serviceTypeId`, a.`ServiceTypeTitle` AS `serviceTypeTitle`,
    TIME_FORMAT(s.`FromTime`, '%H:%i') AS `shiftFromTime`, TIME_FORMAT(s.`ToTime`, '%H:%i') AS `shiftToTime`,
    Fn_Int((SELECT COUNT(*) FROM `resDoctorAppointment` x WHERE x.`ClinicId` = a.`ClinicId` AND x.`DoctorId` = a.`DoctorId`
      AND x.`ShiftId` = a.`ShiftId` AND x.`AppointmentDate` = a.`AppointmentDate` AND x.`ReserveTypeId` = a.`ReserveTypeId`)) AS `reserveMax`,
    s.`PrintNote` AS `shiftPrintNote`, a.`DoctorFullName` AS `doctorName`,
    DATEDIFF(a.`AppointmentDate`, CURDATE()) AS `dayDifference`, TIME_FORMAT(a.`TimeFrom`, '%H:%i') AS `TimeFrom`,
    Fn_Int(TIMESTAMPDIFF(MINUTE, a.`TimeFrom`, a.`TimeTo`)) AS `visitDuration`, Fn_BigInt(0) AS `lockId`,
    a.`ReserveTypeId` AS `reserveTypeId`, a.`ReserveTypeTitle` AS `reserveTypeTitle`, a.`ReserveTypeId` AS `reserveMaxId`,
    a.`StatusId`
  FROM `resDoctorAppointment` a LEFT JOIN `resShift` s ON s.`Id` = a.`ShiftId`
  WHERE a.`ClinicId` = `ClinicId` AND a.`DoctorId` = `DoctorId` AND a.`StatusId` IN (0, 1)
    AND a.`AppointmentDate` >= CURDATE() AND a.`AppointmentDate` <= CURDATE() + INTERVAL `Days` DAY
    AND (`ServiceTypeId` = 0 OR a.`ServiceTypeId` = `ServiceTypeId`) AND (`ReserveTypeId` = 0 OR a.`ReserveTypeId` = `ReserveTypeId`)
  ORDER BY a.`AppointmentDate`, a.`TimeFrom`, a.`AppointmentNumber`;
END$$
DELIMITER ;
