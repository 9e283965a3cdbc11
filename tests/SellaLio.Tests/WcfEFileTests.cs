/*
 * Calls the e-file operations of the Brideno service over a WCF channel and then reads the
 * database with raw SQL to check what each call wrote. xUnit creates a new instance for each test,
 * so the constructor's HIS login, doctor and ICD code are per test, and a shared unique suffix
 * keeps them apart. Request fills the fields that every request shares. Stored checks the answer
 * together with the subject, doctor link and session rows that all stored e-files have, and each
 * test then checks the operation's own table. Rejected requests are recognised by the code
 * returned in Id, such as 12, 14 or 15.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using SellaLio.WCF.Models;
using SellaLio.WCF.Models.DataContractModels;
using Xunit;

namespace SellaLio.Tests
{
    // The e-file operations (InsertEfile and its types) through the started service; each test has its own hospital,
    // HIS user, doctor and ICD code.
    [Collection("WCF service")]
    public class WcfEFileTests
    {
        readonly IBridenoClient brideno;
        readonly int hospitalId, doctorId;
        readonly string hospitalName, doctorNum, icdCode, nationalCode, mobile;
        readonly User user;

        public WcfEFileTests(WcfServiceFixture service)
        {
            brideno = service.Channel<IBridenoClient>("BridenoService.svc");
            user = WcfRows.HisLogin(out hospitalId);
            hospitalName = (string)WcfRows.Sql("SELECT hospitalName FROM tblHospital WHERE hospitalId = @p0", hospitalId);
            // Eight hex characters of a Guid form a suffix shared by the doctor number, the ICD
            // code and the national code; with the "00" prefix the national code has ten
            // characters.
            string unique = Guid.NewGuid().ToString("N").Substring(0, 8);
            doctorNum = "MC" + unique;
            doctorId = Convert.ToInt32(WcfRows.Sql("INSERT INTO tblDoctor (FirstName, DoctorateNum) VALUES ('Doctor', @p0)", doctorNum));
            icdCode = "I" + unique;
            WcfRows.Sql("INSERT INTO tblSepasIcdFa (Code, Value) VALUES (@p0, 'Diagnosis title')", icdCode);
            nationalCode = "00" + unique;
            // Next's upper bound is exclusive, so the suffix always has seven digits and mobile
            // has eleven characters.
            mobile = "0912" + new Random().Next(1000000, 9999999);
        }

        /// <summary>
        /// Fills in the user, the subject date, a fresh description, the patient and the doctor on
        /// any e-file request; the ICD code is sent only when asked for, and it must be the code
        /// the constructor put in tblSepasIcdFa.
        /// </summary>
        T Request<T>(T model, bool withIcdCode = false) where T : EFileSubejct
        {
            model.User = user;
            model.SubjectDate = new DO_DATE { Year = 1402, Month = 3, Day = 5 };
            // A Guid makes each description distinct, so Stored can match it only against this
            // call's detail row.
            model.Description = "detail " + Guid.NewGuid();
            model.IcdCode = withIcdCode ? icdCode : null;
            model.Patient = new PersonInfoVO
            {
                FirstName = "Sara", LastName = "Ahmadi", NationalCode = nationalCode, MobileNumber = mobile, Gender = WcfRows.Coded("1"),
                BirthDate = new DO_DATE { Year = 1370, Month = 1, Day = 2 },
                LivingPlaceArea = new HighLevelAreaVO { Province = WcfRows.Coded("Tehran"), City = WcfRows.Coded("Rey") }
            };
            // Identifier.Id carries the DoctorateNum inserted by the constructor, which Stored
            // then expects to find as the subject's doctorId.
            model.Doctor = new HealthcareProviderVO { Identifier = new DO_IDENTIFIER { Id = doctorNum, Issuer = "i", Assigner = "a", Type = "t" } };
            return model;
        }

        // What every stored e-file answers and writes: the subject with the patient's fields, the doctor linked to the
        // hospital, the session for 30 days. Returns the subject's id.
        int Stored(Message result, int typeId, string description, int expectedId = 0)
        {
            // expectedId defaults to 0, the code that most operations return on success; the
            // diagnosis and PACS tests pass 200.
            Assert.Equal(expectedId, result.Id);
            Assert.Equal(hospitalName, result.ClinicName);
            object[] subject = WcfRows.Row("SELECT subjectTypeId, NationalCode, FirstName, LastName, PhoneNumber, subjectDate, BirthDate, Gender, Province, City, HospitalId, doctorId FROM tblEfileSubject WHERE Id = @p0", result.CaseId);
            // Dates are stored as strings, subjectDate with a zero-padded month and day and
            // BirthDate without padding; the gender code "1" is stored as true, and the province
            // and city are stored as the codes that were sent.
            Assert.Equal(new object[] { typeId, nationalCode, "Sara", "Ahmadi", mobile, "1402/03/05", "1370/1/2", true, "Tehran", "Rey", hospitalId, doctorId }, subject);
            Assert.NotNull(WcfRows.Row("SELECT DoctorId FROM tblDoctorHospital WHERE DoctorId = @p0 AND HospitalId = @p1", doctorId, hospitalId));
            object[] session = WcfRows.Row("SELECT SubjectId, HospitalId, NationalCode, CreateDate, ExpireDate FROM tblEfileSession WHERE Id = @p0", result.Token);
            Assert.Equal(new object[] { result.CaseId, hospitalId, nationalCode }, new[] { session[0], session[1], session[2] });
            // The session expires 30 days after its creation; the comparison is rounded to two
            // decimal places so that small gaps between the two timestamps are tolerated.
            Assert.Equal(30, ((DateTime)session[4] - (DateTime)session[3]).TotalDays, 2);
            // Operations that keep their details in their own tables pass null and skip the
            // tblEfileDetail check.
            if (description != null)
                Assert.Equal(description, WcfRows.Sql("SELECT description FROM tblEfileDetail WHERE efileSubjectId = @p0", result.CaseId));
            return result.CaseId;
        }

        [Theory]
        [InlineData(1)]
        [InlineData(5)]
        [InlineData(6)]
        [InlineData(7)]
        [InlineData(8)]
        public void DetailOperations_StoreTheSubjectAndItsDetail(int typeId)
        {
            Message result;
            string description;
            // Each case builds its own request type and calls the matching operation; only the
            // advise and surgery requests send the ICD code.
            switch (typeId)
            {
                case 1: var summary = Request(new EFileSummary()); description = summary.Description; result = brideno.AddEFileSummary(summary); break;
                case 5: var advise = Request(new DoctorAdvise { Title = "advise" }, true); description = advise.Description; result = brideno.AddDoctorAdvise(advise); break;
                case 6: var homeCare = Request(new HomeCare()); description = homeCare.Description; result = brideno.AddHomeCare(homeCare); break;
                case 7: var surgery = Request(new Surgery { Title = "surgery title" }, true); description = surgery.Description; result = brideno.AddSurgery(surgery); break;
                default: var other = Request(new OtherSubject { Title = "other title" }); description = other.Description; result = brideno.AddOtherSubject(other); break;
            }

            int subjectId = Stored(result, typeId, description);

            // None of these operations returns a result link, unlike exam and imaging results.
            Assert.Null(result.ResultLink);
            if (typeId == 7 || typeId == 8)
                Assert.Equal(typeId == 7 ? "surgery title" : "other title", WcfRows.Sql("SELECT subjectTitle FROM tblEfileSubject WHERE Id = @p0", subjectId));
        }

        [Fact]
        public void AddExamResults_StoresTheResultsAndAnswersTheResultLink()
        {
            var exams = Request(new ExamResults { Exams = new List<Exam> { new Exam { Code = "FBS", Name = "Fasting sugar", Value = "95", Unit = "mg/dl", RefValues = "70-100", typeId = 1 } } });

            Message result = brideno.AddExamResults(exams);

            int subjectId = Stored(result, 2, null);
            // The link is the SiteMain setting, followed by the exam-results page with the session
            // token as session_id.
            Assert.Equal(ConfigurationManager.AppSettings["SiteMain"] + "Survey/ExamResultDetails?session_id=" + result.Token, result.ResultLink);
            Assert.Equal(new object[] { "FBS", "Fasting sugar", "95", "mg/dl", "70-100", 1 }, WcfRows.Row("SELECT Code, Name, Value, Unit, ReferenceValue, TypeId FROM tblEFileExamResult WHERE EFileSubjectId = @p0", subjectId));
        }

        [Fact]
        public void AddImagingResult_StoresTitleAndDetailAndAnswersTheResultLink()
        {
            var imaging = Request(new ImagingResult { Title = "MRI" });

            Message result = brideno.AddImagingResult(imaging);

            int subjectId = Stored(result, 3, imaging.Description);
            Assert.Equal(ConfigurationManager.AppSettings["SiteMain"] + "Survey/SubjectResultDetails?session_id=" + result.Token, result.ResultLink);
            Assert.Equal("MRI", WcfRows.Sql("SELECT subjectTitle FROM tblEfileSubject WHERE Id = @p0", subjectId));
        }

        [Fact]
        public void AddPatientDrugs_StoresTheDrugsAndAddsANewDrugCodeOnce()
        {
            // A five-character code taken from a Guid is one that tblDrug does not have yet.
            string code = Guid.NewGuid().ToString("N").Substring(0, 5);
            Func<PatientDrugs> drugs = () => Request(new PatientDrugs { Drugs = new List<Drug> { new Drug { Code = code, Name = "Drug", Count = 2, Consumption = "daily" } } });

            int subjectId = Stored(brideno.AddPatientDrugs(drugs()), 4, null);
            // A second call with the same code must reuse the tblDrug row that the first call
            // created, which the count of 1 below checks.
            Stored(brideno.AddPatientDrugs(drugs()), 4, null);

            Assert.Equal(1L, Convert.ToInt64(WcfRows.Sql("SELECT COUNT(*) FROM tblDrug WHERE Code = @p0", code)));
            Assert.Equal(new object[] { 2, "daily", code }, WcfRows.Row("SELECT e.Count, e.Consumption, d.Code FROM tblEFileDrug e JOIN tblDrug d ON d.Id = e.DrugId WHERE e.SubjectId = @p0", subjectId));
        }

        [Fact]
        public void AddPatientAdmission_StoresTheAdmissionAndTheEmrAdmissionOfThePatientsUser()
        {
            // The patient's user has the request's mobile as userName and its national code, and
            // the emrAdmission check below looks the row up by this user's id.
            int userId = Convert.ToInt32(WcfRows.Sql("INSERT INTO tblUser (userName, NationalCode) VALUES (@p0, @p1)", mobile, nationalCode));
            int clinicId = Convert.ToInt32(WcfRows.Sql("INSERT INTO resClinic (Title, HospitalId) VALUES ('Clinic', @p0)", hospitalId));
            // The admission-type code '1' is inserted only when no earlier run has left it, since
            // the table is shared.
            if (WcfRows.Sql("SELECT Id FROM tblSepasCode WHERE TerminologyID = 'thritaEHR.admissionType' AND Code = '1'") == null)
                WcfRows.Sql("INSERT INTO tblSepasCode (Value, Code, TerminologyID) VALUES ('Outpatient', '1', 'thritaEHR.admissionType')");
            var admission = Request(new PatientAdmission { AdmissionDate = new DO_DATE { Year = 1402, Month = 3, Day = 5 }, AdmissionTime = new DO_TIME { Hour = 9, Minute = 30, Second = 0 } }, true);

            Message result = brideno.AddPatientAdmission(admission);

            int subjectId = Stored(result, 9, admission.Description);
            // The admission date and time are stored unpadded and slash-separated, while
            // emrAdmission's AdmissionDateFa is zero-padded.
            Assert.Equal(new object[] { "1402/3/5", "9/30/0" }, WcfRows.Row("SELECT CreateDate, CreateTime FROM tblEfilePatientAdmission WHERE EFileSubjectId = @p0", subjectId));
            // The emrAdmission row is expected to take the clinic inserted above for this hospital
            // and the request's doctor as the attending doctor.
            Assert.Equal(new object[] { clinicId, hospitalId, doctorId, "1402/03/05" }, WcfRows.Row("SELECT ClinicId, HospitalId, AttendingDoctorId, AdmissionDateFa FROM emrAdmission WHERE UserId = @p0", userId));
        }

        [Fact]
        public void AddPatientDischarge_StoresTheDischarge()
        {
            var discharge = Request(new PatientDischarge { DischargeDate = new DO_DATE { Year = 1402, Month = 4, Day = 1 }, DischargeTime = new DO_TIME { Hour = 14, Minute = 5, Second = 10 } }, true);

            int subjectId = Stored(brideno.AddPatientDischarge(discharge), 10, discharge.Description);

            Assert.Equal(new object[] { "1402/4/1", "14/5/10" }, WcfRows.Row("SELECT CreateDate, CreateTime FROM tblEfilePatientDischarge WHERE EFileSubjectId = @p0", subjectId));
        }

        [Fact]
        public void AddEfileDiagnosis_StoresTheDiagnosesAndAnswers200()
        {
            var diagnosis = Request(new PatientDiagnosis { Diagnosis = new List<Diagnosis> { new Diagnosis { ICDCode = "E11", ICDName = "Diabetes", ICDType = "main", Severity = "mild" } } });

            int subjectId = Stored(brideno.AddEfileDiagnosis(diagnosis), 11, null, 200);

            Assert.Equal(new object[] { "E11", "Diabetes", "main", "mild" }, WcfRows.Row("SELECT ICDCode, ICDName, ICDType, Severity FROM tblEfileDiagnosi WHERE EfileSubjectId = @p0", subjectId));
        }

        [Fact]
        public void CallFailingOnSave_LeavesTheNextCallToSave()
        {
            // A 300-character ICDName makes the save fail, and the service answers 12.
            var tooLong = Request(new PatientDiagnosis { Diagnosis = new List<Diagnosis> { new Diagnosis { ICDCode = "E11", ICDName = new string('x', 300) } } });

            Assert.Equal(12, brideno.AddEfileDiagnosis(tooLong).Id);
            // The next call must still store normally, so the failed save must not leave anything
            // behind that spoils it.
            Stored(brideno.AddEFileSummary(Request(new EFileSummary())), 1, null);
        }

        [Fact]
        public void AddPacsFiles_StoresEachDicomFileAndAnswers200()
        {
            var pacs = Request(new EFileDicomDto { DicomFiles = new List<DicomFile> { new DicomFile { UrlFile = "http://pacs/1.dcm" }, new DicomFile { UrlFile = "http://pacs/2.dcm" } } });

            int subjectId = Stored(brideno.AddPacsFiles(pacs), 12, null, 200);

            // Both URLs are stored for this subject, one row each.
            Assert.Equal(2L, Convert.ToInt64(WcfRows.Sql("SELECT COUNT(*) FROM tblEFileDicom WHERE EFileSubjectId = @p0 AND UrlFile IN ('http://pacs/1.dcm', 'http://pacs/2.dcm')", subjectId)));
        }

        [Fact]
        public void IcdCodeInSepasIcdFa_CreatesTheHospitalsDiagnosisOnceAndLinksIt()
        {
            // Two summaries carry the same ICD code for the same hospital.
            int first = Stored(brideno.AddEFileSummary(Request(new EFileSummary(), true)), 1, null);
            int second = Stored(brideno.AddEFileSummary(Request(new EFileSummary(), true)), 1, null);

            object[] diagnosis = WcfRows.Row("SELECT Id, Title FROM tblDiagnosi WHERE ICDCode = @p0 AND HospitalId = @p1", icdCode, hospitalId);
            Assert.Equal("Diagnosis title", diagnosis[1]);
            // The count is taken across all hospitals, so a single row shows that the second call
            // reused the diagnosis instead of creating another.
            Assert.Equal(1L, Convert.ToInt64(WcfRows.Sql("SELECT COUNT(*) FROM tblDiagnosi WHERE ICDCode = @p0", icdCode)));
            Assert.Equal(diagnosis[0], WcfRows.Sql("SELECT DiagnosisId FROM tblEfileSubject WHERE Id = @p0", first));
            Assert.Equal(diagnosis[0], WcfRows.Sql("SELECT DiagnosisId FROM tblEfileSubject WHERE Id = @p0", second));
        }

        [Fact]
        public void UnknownIcdCode_Answers15()
        {
            var summary = Request(new EFileSummary());
            // The Guid makes sure this code is not in tblSepasIcdFa.
            summary.IcdCode = "unknown-" + Guid.NewGuid();

            Assert.Equal(15, brideno.AddEFileSummary(summary).Id);
        }

        [Fact]
        public void PatientWithoutLivingPlaceArea_Answers14AndLeavesNoSubject()
        {
            var summary = Request(new EFileSummary());
            // Without LivingPlaceArea the call is answered 14 and no subject row is written, which
            // the lookup by this test's unique national code checks.
            summary.Patient.LivingPlaceArea = null;

            Assert.Equal(14, brideno.AddEFileSummary(summary).Id);
            Assert.Null(WcfRows.Sql("SELECT Id FROM tblEfileSubject WHERE NationalCode = @p0", nationalCode));
        }
    }
}
