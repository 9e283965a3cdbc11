/*
 * Exercises the visit-admission and diagnosis-education operations through the shared self-hosted
 * service, and calls BridenoService.SendUserSMS inside this test process. The constructor seeds a
 * private set of rows for each test instance: a hospital with its HIS login, a doctor with a
 * unique medical number, a clinic linked to that doctor, a shift, and insurance and service code
 * mappings. Role 3 and the outpatient admission type are shared rows, inserted only when missing.
 * Visit, Patient and Doctor build request models from those values, and Appointment adds slots
 * whose date, number, status and service type vary by test. The SMS tests run the service method
 * in a separate AppDomain and pass arguments and results through SetData and GetData.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Threading;
using WinForms = System.Windows.Forms;
using SellaLio.WCF.Helpers;
using SellaLio.WCF.Models;
using SellaLio.WCF.Models.DataContractModels;
using SellaLio.WCF.Services;
using Xunit;

namespace SellaLio.Tests
{
    // CreateAddmissionForVisit and GetAmoozeshUrlByDiagnosis through the started service, and the patient SMS of
    // BridenoService.SendUserSMS in this process (with the SMS provider stand-in); each test has its own hospital,
    // HIS user, clinic with a shift, doctor at the clinic, insurance and service codes and patient.
    [Collection("WCF service")]
    public class WcfVisitTests
    {
        /// <summary>
        /// The SMS tests read this file as tab-separated lines: field 0 is compared with the
        /// archive's RecId and field 3 with the recipient number.
        /// </summary>
        const string SentFile = "/tmp/backend-sms/sent.txt";
        readonly IBridenoClient brideno;
        readonly int hospitalId, clinicId, doctorId, shiftId;
        readonly string unique, doctorNum, nationalCode, mobile, insuranceCode, serviceCode;
        readonly User user;

        public WcfVisitTests(WcfServiceFixture service)
        {
            brideno = service.Channel<IBridenoClient>("BridenoService.svc");
            user = WcfRows.HisLogin(out hospitalId);
            // Eight hex characters make the doctor number, codes, national code and record number
            // unique to this test instance.
            unique = Guid.NewGuid().ToString("N").Substring(0, 8);
            doctorNum = "MC" + unique;
            doctorId = Convert.ToInt32(WcfRows.Sql("INSERT INTO tblDoctor (FirstName, DoctorateNum) VALUES ('Doctor', @p0)", doctorNum));
            // CityId 21 reappears as the patient's CityId asserted in the admission test.
            clinicId = Convert.ToInt32(WcfRows.Sql("INSERT INTO resClinic (Title, HospitalId, CityId) VALUES ('Clinic', @p0, 21)", hospitalId));
            WcfRows.Sql("INSERT INTO resClinicDoctor (ClinicId, DoctorId, IsActive) VALUES (@p0, @p1, 1)", clinicId, doctorId);
            shiftId = Convert.ToInt32(WcfRows.Sql("INSERT INTO resShift (ClinicId, Title, FromTime, ToTime, IsActive) VALUES (@p0, 'Morning', '08:00', '12:00', 1)", clinicId));
            insuranceCode = "INS" + unique;
            // The HIS code '5' mapped here comes back as the reserve's InsuranceId 5, and the '4'
            // mapped under 311 as ServiceTypeId 4.
            WcfRows.Sql("INSERT INTO Sepas_HIS_Code (CoddingSystem, SepasCode, HISCode) VALUES (6, @p0, '5')", insuranceCode);
            serviceCode = "SRV" + unique;
            WcfRows.Sql("INSERT INTO Sepas_HIS_Code (CoddingSystem, SepasCode, HISCode) VALUES (311, @p0, '4')", serviceCode);
            // Sql answers null when no row exists, so these shared rows are added only once.
            if (WcfRows.Sql("SELECT roleId FROM tblRole WHERE roleId = 3") == null)
                WcfRows.Sql("INSERT INTO tblRole (roleId, roleName) VALUES (3, 'Patient')");
            if (WcfRows.Sql("SELECT Id FROM tblSepasCode WHERE TerminologyID = 'thritaEHR.admissionType' AND Code = '1'") == null)
                WcfRows.Sql("INSERT INTO tblSepasCode (Value, Code, TerminologyID) VALUES ('Outpatient', '1', 'thritaEHR.admissionType')");
            nationalCode = "00" + unique;
            mobile = "0912" + new Random().Next(1000000, 9999999);
        }

        /// <summary>
        /// Fixed name and birth date; the birth date is later expected as "1365-7-9" and the name
        /// as "Reza Karimi".
        /// </summary>
        PersonInfoVO Patient() => new PersonInfoVO
        {
            FirstName = "Reza", LastName = "Karimi", NationalCode = nationalCode, MobileNumber = mobile, Gender = WcfRows.Coded("1"),
            BirthDate = new DO_DATE { Year = 1365, Month = 7, Day = 9 },
            LivingPlaceArea = new HighLevelAreaVO { Province = WcfRows.Coded("Tehran"), City = WcfRows.Coded("Rey") }
        };

        HealthcareProviderVO Doctor(string number) => new HealthcareProviderVO { Identifier = new DO_IDENTIFIER { Id = number, Issuer = "i", Assigner = "a", Type = "t" } };

        AdmisionModel Visit() => new AdmisionModel
        {
            user = user,
            PersonInfo = Patient(),
            Insurance = new InsuranceVo { InsuranceCode = insuranceCode, InsuranceNumber = "IN-" + unique, InsuranceDate = "1402/01/01" },
            HealthcareProvider = Doctor(doctorNum),
            Service = new ServiceVO { ServiceCode = serviceCode },
            VisitInfo = new VisitInfoVO { AdmissionId = "MRN-" + unique, cost = "250000", AdmissionDate = new DO_DATE { Year = 1402, Month = 3, Day = 5 } }
        };

        /// <summary>
        /// days is an offset from today. The status defaults to 0, and the default service type 4
        /// matches the service code mapped above. ReserveTypeId is always 3. The answer is the new
        /// appointment id.
        /// </summary>
        long Appointment(int days, int number, int statusId = 0, int serviceTypeId = 4) =>
            Convert.ToInt64(WcfRows.Sql("INSERT INTO resDoctorAppointment (ClinicId, DoctorId, ShiftId, AppointmentDate, TimeFrom, TimeTo, AppointmentNumber, StatusId, ServiceTypeId, ReserveTypeId) VALUES (@p0, @p1, @p2, @p3, '09:00', '09:15', @p4, @p5, @p6, 3)",
                clinicId, doctorId, shiftId, DateTime.Today.AddDays(days), number, statusId, serviceTypeId));

        [Fact]
        public void CreateAddmissionForVisit_NewPatient_WritesTheVisitAndTakesTheNearestFreeAppointment()
        {
            // Today's slot already has status 2 and tomorrow's first slot has service type 9, so
            // the service must skip both and take tomorrow's number 7 ahead of the slot three days
            // out.
            Appointment(0, 1, statusId: 2);
            Appointment(1, 1, serviceTypeId: 9);
            long nearest = Appointment(1, 7);
            long later = Appointment(3, 2);

            Message result = brideno.CreateAddmissionForVisit(Visit());

            Assert.Equal(1, result.Id);
            object[] patient = WcfRows.Row("SELECT u.userId, u.userName, p.firstName, p.lastName, p.phoneNumber, p.birthDay, p.CityId, r.RoleId FROM tblUser u JOIN tblUserProfile p ON p.userId = u.userId JOIN tblUserRole r ON r.UserId = u.userId WHERE u.NationalCode = @p0", nationalCode);
            // Skip(1) drops the generated userId; the expected list is userName, names, phone,
            // birth day, city and role.
            Assert.Equal(new object[] { nationalCode, "Reza", "Karimi", mobile, "1365-7-9", 21, 3 }, patient.Skip(1));
            // The stored hash must not equal the hash of the national code.
            Assert.NotEqual(PasswordHelper.HashPassword(nationalCode), WcfRows.Sql("SELECT hashedPassword FROM tblUser WHERE userId = @p0", patient[0]));
            object[] reserve = WcfRows.Row("SELECT Id, DoctorId, InsuranceId, Cost, ServiceTypeId, ReserveTypeId, ReserveDate, AppointmentId, TicketNumber, ShiftId FROM resReserveInfoTransaction WHERE UserId = @p0", patient[0]);
            // ReserveDate is the Persian date 1402/3/5 converted to a DateTime; the cost text
            // "250000" is stored as a long, and TicketNumber 7 is the taken slot's appointment
            // number.
            Assert.Equal(new object[] { doctorId, 5, 250000L, 4, 3, new DateTime(1402, 3, 5, new PersianCalendar()), nearest, 7, shiftId }, reserve.Skip(1));
            object[] sale = WcfRows.Row("SELECT Id, UserId, PaidPrice, TypeId, ServiceTypeId FROM tblTransaction WHERE ResTransactionId = @p0", reserve[0]);
            Assert.Equal(new object[] { patient[0], 250000L, 8, 2 }, sale.Skip(1));
            Assert.Equal(new object[] { 250000L, true }, WcfRows.Row("SELECT Amount, IsPaid FROM tblPayment WHERE TransactionId = @p0", sale[0]));
            Assert.Equal(new object[] { patient[0], clinicId, hospitalId, doctorId, "MRN-" + unique, "1402/3/5" },
                WcfRows.Row("SELECT UserId, ClinicId, HospitalId, AttendingDoctorId, MedicalRecordNumber, AdmissionDateFa FROM emrAdmission WHERE ResTransactionId = @p0", reserve[0]));
            // The taken slot's status becomes 2, while the later free slot keeps 0.
            Assert.Equal(2, WcfRows.Sql("SELECT StatusId FROM resDoctorAppointment WHERE Id = @p0", nearest));
            Assert.Equal(0, WcfRows.Sql("SELECT StatusId FROM resDoctorAppointment WHERE Id = @p0", later));
        }

        [Fact]
        public void PasswordHashes_OfDistinctPersianPasswords_Differ()
        {
            Assert.NotEqual(PasswordHelper.HashPassword("سلام"), PasswordHelper.HashPassword("کلید"));
            Assert.NotEqual(HashHelper.HashPassword("سلام"), HashHelper.HashPassword("کلید"));
        }

        [Theory]
        [InlineData("no admission date")]
        [InlineData("unmapped insurance code")]
        [InlineData("doctor not at the clinic")]
        [InlineData("wrong login")]
        public void CreateAddmissionForVisit_ErrorCases_AnswerTheirMessage(string situation)
        {
            AdmisionModel visit = Visit();
            string expected;
            switch (situation)
            {
                case "no admission date":
                    visit.VisitInfo.AdmissionDate = null;
                    // This message ends with the patient's national code.
                    expected = "تاریخ پذیرش الزامی می باشد_" + nationalCode;
                    break;
                case "unmapped insurance code":
                    visit.Insurance.InsuranceCode = "unmapped-" + unique;
                    expected = "خطا در مپ کد بیمه_unmapped-" + unique;
                    break;
                case "doctor not at the clinic":
                    // This doctor exists but has no resClinicDoctor link to the test clinic.
                    WcfRows.Sql("INSERT INTO tblDoctor (FirstName, DoctorateNum) VALUES ('Other', @p0)", "MX" + unique);
                    visit.HealthcareProvider = Doctor("MX" + unique);
                    // The expected text embeds the unlinked medical number and the clinic id.
                    expected = "پزشک در سامانه طب 20 ثبت نشده است. شماره نظام پزشکی: " + " $$$ Sh_Nezam= MX" + unique + " $$$" + "$$$$ **" + clinicId + " ****";
                    break;
                default:
                    // Same username and terminal, only the password is wrong.
                    visit.user = new User { Username = user.Username, Password = "wrong", TerminalId = user.TerminalId };
                    expected = "نام کاربری یا رمز عبور جهت ارسال پذیرش ها نادرست است";
                    break;
            }

            Message result = brideno.CreateAddmissionForVisit(visit);

            Assert.Equal(0, result.Id);
            Assert.Equal(expected, result.Text);
            // Whatever fails, no reserve row may exist for this patient.
            Assert.Null(WcfRows.Sql("SELECT Id FROM resReserveInfoTransaction WHERE NationalCode = @p0", nationalCode));
        }

        // An e-file diagnosis of today (through AddEfileDiagnosis) with an ICD code in tblSepasCode.
        void Diagnosed(string icdCode)
        {
            var diagnosis = new PatientDiagnosis
            {
                User = user, SubjectDate = new DO_DATE { Year = 1402, Month = 3, Day = 5 }, Description = "diagnosis", Patient = Patient(), Doctor = Doctor(doctorNum),
                Diagnosis = new List<Diagnosis> { new Diagnosis { ICDCode = icdCode, ICDName = "Diabetes", ICDType = "main", Severity = "mild" } }
            };
            // The ICD code is registered under thritaEHR.ICD10 before the call, and 200 is the id
            // the call must answer.
            WcfRows.Sql("INSERT INTO tblSepasCode (Value, Code, TerminologyID) VALUES ('Diabetes', @p0, 'thritaEHR.ICD10')", icdCode);
            Assert.Equal(200, brideno.AddEfileDiagnosis(diagnosis).Id);
        }

        [Fact]
        public void GetAmoozeshUrlByDiagnosis_MatchingDiagnosis_AnswersATokenPerPostAndTheSameTokensAgain()
        {
            string code = "E" + unique;
            // Post ids come from the unique doctorId, so they don't clash between tests: doctorId
            // 12 gives 121 and 122.
            int[] posts = { doctorId * 10 + 1, doctorId * 10 + 2 };
            foreach (int post in posts)
                WcfRows.Sql("INSERT INTO tblPostDiagnosisSepa (DiagnosisId, SepasCode) VALUES (@p0, @p1)", post, code);
            Diagnosed(code);
            var persian = new PersianCalendar();
            // Today's Persian date without zero padding, in the form year/month/day.
            string today = persian.GetYear(DateTime.Now) + "/" + persian.GetMonth(DateTime.Now) + "/" + persian.GetDayOfMonth(DateTime.Now);

            // The first call passes an empty date and the second passes today's date; both must
            // answer the same tokens.
            var first = brideno.GetAmoozeshUrlByDiagnosis(nationalCode, "");
            var again = brideno.GetAmoozeshUrlByDiagnosis(nationalCode, today);

            Assert.True(first.status, first.message);
            var stored = posts.Select(post => WcfRows.Sql("SELECT Token FROM tblPostDiagnosisPatient WHERE NationalCode = @p0 AND PostDiagnosisId = @p1", nationalCode, post));
            // The tokens must come back in the order of posts, matching the rows stored for each
            // post.
            Assert.Equal(stored, first.data.Select(d => d.Token));
            Assert.All(first.data, d => Assert.Equal("http://posts.example/Posts/Diagnosis/" + d.Token, d.Url));
            Assert.True(again.status, again.message);
            Assert.Equal(first.data.Select(d => d.Token), again.data.Select(d => d.Token));
        }

        [Theory]
        [InlineData(false, "آموزش یا کد ملی یافت نشد")]
        [InlineData(true, "آموزش یافت نشد")]
        public void GetAmoozeshUrlByDiagnosis_NothingMatches_AnswersStatusFalse(bool diagnosedWithoutPost, string expected)
        {
            // false leaves the patient with no diagnosis at all; true records a diagnosis that has
            // no matching post.
            if (diagnosedWithoutPost) Diagnosed("E" + unique);

            var result = brideno.GetAmoozeshUrlByDiagnosis(nationalCode, "");

            Assert.False(result.status);
            Assert.Equal(expected, result.message);
            Assert.Null(result.data);
        }

        // SendUserSMS runs in an application domain of its own, with this one's settings: under Mono, System.Web (which
        // the SMS client loads) takes the configuration over when EF first loads its mapping; that stays in that domain.
        // DbRun shows a database error in a modal message box on whichever thread met it: any is closed and counted.
        static void SendUserSmsHere()
        {
            // Runs inside the created domain; args holds mobile, session, hospital name and type
            // id, in the order SendUserSms stores them.
            AppDomain domain = AppDomain.CurrentDomain;
            var args = (object[])domain.GetData("args");
            int dialogs = 0;
            // Every 200 ms, after a 200 ms delay, modal forms are closed on their own threads
            // through BeginInvoke and counted; an InvalidOperationException only skips that tick.
            using (new System.Threading.Timer(_ =>
            {
                try
                {
                    foreach (WinForms.Form form in WinForms.Application.OpenForms.Cast<WinForms.Form>().Where(f => f.Modal).ToArray())
                    {
                        form.BeginInvoke((WinForms.MethodInvoker)form.Close);
                        Interlocked.Increment(ref dialogs);
                    }
                }
                catch (InvalidOperationException) { }
            }, null, 200, 200))
            {
                var model = new ExamResults { Patient = new PersonInfoVO { FirstName = "Reza", LastName = "Karimi", MobileNumber = (string)args[0] } };
                // .Result blocks until sending finishes while the timer keeps clearing dialogs;
                // the boolean is stored for the calling domain.
                domain.SetData("sent", new BridenoService().SendUserSMS(model, (string)args[1], (string)args[2], (int)args[3]).Result);
            }
            // The count is read after the timer is disposed, so no more ticks can change it.
            domain.SetData("dialogs", dialogs);
        }

        bool SendUserSms(string session, string hospital, int typeId)
        {
            // Reuses this domain's setup, so the new domain sees the same base directory and
            // configuration file.
            AppDomain domain = AppDomain.CreateDomain("SendUserSMS", null, AppDomain.CurrentDomain.SetupInformation);
            try
            {
                domain.SetData("args", new object[] { mobile, session, hospital, typeId });
                domain.DoCallBack(SendUserSmsHere);
                // Any dialog closed during the send fails the test.
                Assert.Equal(0, domain.GetData("dialogs"));
                return (bool)domain.GetData("sent");
            }
            finally { AppDomain.Unload(domain); }
        }

        [Fact]
        public void SendUserSMS_ExamResult_SendsTheLinkAndArchivesIt()
        {
            // A settings row is added only when the table is empty; its password is stored
            // encrypted with Cryptography.Encrypt.
            if (Convert.ToInt32(WcfRows.Sql("SELECT COUNT(*) FROM T_SMS_WebService_Setting")) == 0)
                WcfRows.Sql("INSERT INTO T_SMS_WebService_Setting (Username, Password, SenderNumber) VALUES ('hospital', @p0, '30001234')", BRIREVIA.General.Core.Cryptography.Encrypt("hospital-pass"));
            string session = Guid.NewGuid().ToString();

            // Type 2 is the exam-result case that must send.
            Assert.True(SendUserSms(session, "Clinic " + unique, 2));

            object[] archived = WcfRows.Row("SELECT [From], [Message], [RecId] FROM T_SMS_Sent_Archive WHERE [To] = @p0", mobile);
            // The archived sender must be the number from the lowest-Id settings row.
            Assert.Equal(WcfRows.Sql("SELECT SenderNumber FROM T_SMS_WebService_Setting WHERE Id = (SELECT MIN(Id) FROM T_SMS_WebService_Setting)"), archived[0]);
            Assert.StartsWith("Clinic " + unique, (string)archived[1]);
            Assert.Contains("Reza Karimi", (string)archived[1]);
            Assert.Contains("Survey/ExamResultDetails?session_id=" + session, (string)archived[1]);
            // Exactly one line of the sent file must name this mobile, and its first field must
            // equal the archive's RecId.
            Assert.Equal(archived[2], File.ReadAllLines(SentFile).Select(l => l.Split('\t')).Single(f => f[3] == mobile)[0]);
        }

        [Fact]
        public void SendUserSMS_OtherType_AnswersFalseAndSendsNothing()
        {
            // Type 1 must answer false.
            Assert.False(SendUserSms(Guid.NewGuid().ToString(), "Clinic", 1));

            Assert.Null(WcfRows.Sql("SELECT Id FROM T_SMS_Sent_Archive WHERE [To] = @p0", mobile));
            // The sent file may not exist yet; if it does, no line may name this mobile.
            Assert.True(!File.Exists(SentFile) || File.ReadAllLines(SentFile).All(l => l.Split('\t')[3] != mobile));
        }
    }
}
