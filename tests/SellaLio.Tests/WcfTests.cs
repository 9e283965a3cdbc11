/*
 * Runs black-box tests against a self-hosted WCF service and checks the service's answers against
 * the database and the upload directory. A collection fixture starts the service executable once,
 * or reuses whatever already listens on its port. Each test class opens BasicHttpBinding channels
 * to that host through the fixture. WcfRows arranges data with parameterized SqlClient statements
 * and reads back what the service wrote. Tests give their hospitals, users and file names
 * GUID-based values, so they don't collide; the admin login is shared, and its password is reset
 * to a known value whenever a test asks for it.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.ServiceModel;
using System.Threading;
using SellaLio.Domain.Security;
using SellaLio.WCF;
using SellaLio.WCF.Models;
using SellaLio.WCF.Models.DataContractModels;
using Xunit;

namespace SellaLio.Tests
{
    // The service's contract as a plain (synchronous) SOAP client sees it: Mono's client does not await Task<T> replies.
    [ServiceContract(Name = "IBridenoService")]
    public interface IBridenoClient
    {
        /// <summary>
        /// The ServiceContract Name maps this client interface onto the server's IBridenoService
        /// contract, so each operation's name and parameters have to match what the server exposes.
        /// </summary>
        [OperationContract] List<Hospital> GetHospitalList();
        [OperationContract] Message UpdateUserPassword(User user, int userId);
        [OperationContract] ApiResult<string> Upload(InputFileViewModel input);
        [OperationContract] ApiResult<string> OnlyUploadFile(InputFileViewModel input);
        [OperationContract] Message AddEFileSummary(EFileSummary model);
        [OperationContract] Message AddExamResults(ExamResults model);
        [OperationContract] Message AddImagingResult(ImagingResult model);
        [OperationContract] Message AddPatientDrugs(PatientDrugs model);
        [OperationContract] Message AddDoctorAdvise(DoctorAdvise model);
        [OperationContract] Message AddHomeCare(HomeCare model);
        [OperationContract] Message AddSurgery(Surgery model);
        [OperationContract] Message AddOtherSubject(OtherSubject model);
        [OperationContract] Message AddPatientAdmission(PatientAdmission model);
        [OperationContract] Message AddPatientDischarge(PatientDischarge model);
        [OperationContract] Message AddEfileDiagnosis(PatientDiagnosis model);
        [OperationContract] Message AddPacsFiles(EFileDicomDto model);
        [OperationContract] Message CreateAddmissionForVisit(AdmisionModel model);
        [OperationContract] ApiResult<List<ResponsePostDiagnosisPatientViewModel>> GetAmoozeshUrlByDiagnosis(string NationalCode, string Date);
    }

    // Starts the self-host (SellaLio.WCF.exe, its own App.config) unless one already answers on its port; stops what it started.
    public class WcfServiceFixture : IDisposable
    {
        /// <summary>
        /// Answers dials the same host and port literally, so this address and that check must be
        /// changed together.
        /// </summary>
        const string Address = "http://127.0.0.1:18090/";
        /// <summary>
        /// Stays null when an already running host was reused; Dispose then leaves that host alone.
        /// </summary>
        readonly Process process;

        public WcfServiceFixture()
        {
            // When something already accepts connections on the port, the fixture starts nothing
            // and only builds channels to it.
            if (Answers()) return;
            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SellaLio.WCF.exe");
            // The executable path is quoted so a base directory with spaces stays one argument to
            // mono; stdout is redirected so the readiness line can be watched.
            process = Process.Start(new ProcessStartInfo("mono", "\"" + exe + "\"") { UseShellExecute = false, RedirectStandardOutput = true });
            var running = new ManualResetEventSlim();
            // Readiness is the first stdout line starting with "Running"; the null Data that
            // arrives when the stream closes is ignored.
            process.OutputDataReceived += (s, e) => { if (e.Data != null && e.Data.StartsWith("Running")) running.Set(); };
            // Asynchronous reading starts only after the handler is attached, so the readiness
            // line reaches it.
            process.BeginOutputReadLine();
            // Waits at most 60 seconds; on timeout the constructor throws, and every test in the
            // collection fails instead of hanging.
            if (!running.Wait(TimeSpan.FromSeconds(60))) throw new InvalidOperationException("The WCF self-host did not start.");
        }

        static bool Answers()
        {
            // Any successful TCP connect counts as the service answering, whatever program
            // listens; the connection is closed at once.
            try { using (new TcpClient("127.0.0.1", 18090)) return true; }
            catch (SocketException) { return false; }
        }

        /// <summary>
        /// Builds a new factory and channel on every call; service is a relative path such as
        /// "BridenoService.svc" appended to the base address.
        /// </summary>
        public T Channel<T>(string service) => new ChannelFactory<T>(new BasicHttpBinding(), Address + service).CreateChannel();

        public void Dispose()
        {
            // Only a process this fixture started, and only while it is still running, is killed.
            if (process != null && !process.HasExited) process.Kill();
        }
    }

    /// <summary>
    /// Every class marked [Collection("WCF service")] shares one fixture instance, and xUnit runs
    /// those classes one after another.
    /// </summary>
    [CollectionDefinition("WCF service")]
    public class WcfServiceCollection : ICollectionFixture<WcfServiceFixture> { }

    // Rows the WCF tests bring, written with plain SqlClient through the SQL Server stand-in.
    static class WcfRows
    {
        /// <summary>
        /// Seeded passwords are encoded with this key, so logins built here only succeed if the
        /// service encodes with the same key.
        /// </summary>
        public const string Key = "PASSWORD_ENCODING_KEY";
        /// <summary>
        /// Shared generator; lock(random) serializes both its use and the admin setup in Admin.
        /// </summary>
        static readonly Random random = new Random();

        /// <summary>
        /// Answers the first column of the first row, or null when no row comes back; a SQL NULL
        /// column gives DBNull.Value, a difference Admin and the FileUrl check rely on.
        /// </summary>
        public static object Sql(string sql, params object[] values) => Row(sql, values)?[0];

        // The first row a statement answers (an INSERT answers its new key), or null.
        public static object[] Row(string sql, params object[] values)
        {
            using (var connection = new SqlConnection(ConfigurationManager.ConnectionStrings["SMSManagerCS"].ConnectionString))
            {
                connection.Open();
                var command = new SqlCommand(sql, connection);
                // Positional binding: values[0] becomes @p0, values[1] becomes @p1, and a null
                // value is sent as DBNull.
                for (int i = 0; i < values.Length; i++) command.Parameters.AddWithValue("@p" + i, values[i] ?? DBNull.Value);
                // The check is a case-sensitive prefix test. An INSERT is executed on its own,
                // then scope_identity() is read on the same connection and answered as the row.
                if (sql.StartsWith("INSERT"))
                {
                    command.ExecuteNonQuery();
                    command = new SqlCommand("SELECT scope_identity()", connection);
                }
                using (var reader = command.ExecuteReader())
                {
                    // A statement that returns no rows gives null, not an empty array.
                    if (!reader.Read()) return null;
                    var row = new object[reader.FieldCount];
                    reader.GetValues(row);
                    return row;
                }
            }
        }

        public static int Hospital(out int terminalId)
        {
            // Terminal ids are drawn from [100000, int.MaxValue) under the lock, because Random
            // isn't thread-safe; repeats are not checked.
            lock (random) terminalId = random.Next(100000, int.MaxValue);
            // The GUID in the name keeps each hospital distinct; the answer is the new hospitalId.
            return Convert.ToInt32(Sql("INSERT INTO tblHospital (hospitalName, TerminalId) VALUES (@p0, @p1)", "Hospital " + Guid.NewGuid(), terminalId));
        }

        /// <summary>
        /// The password is stored exactly as given, so callers choose encoded or plain text; the
        /// UpdateUserPassword test stores plain text on purpose.
        /// </summary>
        public static int HisUser(string username, string password, int hospitalId) =>
            Convert.ToInt32(Sql("INSERT INTO tblHISUser (Name, Username, Password, HospitalId) VALUES ('HIS', @p0, @p1, @p2)", username, password, hospitalId));

        // A HIS user of a new hospital, stored with its encoded password; the login that names it.
        public static User HisLogin(out int hospitalId)
        {
            // The returned User carries the plain password and the hospital's terminal, while the
            // table holds the encoded form.
            hospitalId = Hospital(out int terminalId);
            var user = new User { Username = "his-" + Guid.NewGuid(), Password = "his-pw", TerminalId = terminalId };
            HisUser(user.Username, EncryptionHelper.EncodePassword(user.Password, Key), hospitalId);
            return user;
        }

        /// <summary>
        /// Value and CodedString both carry value, under a fixed terminology id "t".
        /// </summary>
        public static DO_CODED_TEXT Coded(string value) => new DO_CODED_TEXT { Value = value, CodedString = value, TerminologyID = "t" };

        // The service logs in the first HIS user named admin: make it (once) or give it a known password; its terminal.
        public static User Admin()
        {
            lock (random)
            {
                // MIN over no rows still returns one row holding NULL, so Sql answers DBNull,
                // which is the case tested next.
                object id = Sql("SELECT MIN(Id) FROM tblHISUser WHERE Username = 'admin'");
                if (id is DBNull) HisUser("admin", EncryptionHelper.EncodePassword("admin-pw", Key), Hospital(out _));
                else Sql("UPDATE tblHISUser SET Password = @p0 WHERE Id = @p1", EncryptionHelper.EncodePassword("admin-pw", Key), id);
                // Looks up the terminal of the same lowest-Id admin, so the returned login names
                // that user's hospital.
                int terminalId = Convert.ToInt32(Sql("SELECT h.TerminalId FROM tblHISUser u JOIN tblHospital h ON h.hospitalId = u.HospitalId WHERE u.Id = (SELECT MIN(Id) FROM tblHISUser WHERE Username = 'admin')"));
                return new User { Username = "admin", Password = "admin-pw", TerminalId = terminalId };
            }
        }
    }

    [Collection("WCF service")]
    public class WcfTests
    {
        readonly WcfServiceFixture service;
        readonly IBridenoClient brideno;
        /// <summary>
        /// Upload tests resolve stored file URLs under this directory.
        /// </summary>
        static readonly string pathFile = ConfigurationManager.AppSettings["PathFile"];

        public WcfTests(WcfServiceFixture service)
        {
            this.service = service;
            // Each test instance gets its own channel; all share one host.
            brideno = service.Channel<IBridenoClient>("BridenoService.svc");
        }

        [Fact]
        public void GetHospitalList_AnswersTheHospitalsInTheTable()
        {
            int id = WcfRows.Hospital(out _);
            string name = (string)WcfRows.Sql("SELECT hospitalName FROM tblHospital WHERE hospitalId = @p0", id);

            // Single fails when the new id is missing from the list or listed twice.
            Hospital hospital = brideno.GetHospitalList().Single(h => h.hospitalId == id);

            Assert.Equal(name, hospital.hospitalName);
        }

        [Fact]
        public void UpdateUserPassword_AsAdmin_StoresTheUsersPasswordEncoded()
        {
            int userId = WcfRows.HisUser("his-" + Guid.NewGuid(), "plain-pw", WcfRows.Hospital(out _));

            Message result = brideno.UpdateUserPassword(WcfRows.Admin(), userId);

            Assert.Equal(7, result.Id);
            // HMAC-MD5 of "plain-pw" with the key PASSWORD_ENCODING_KEY
            Assert.Equal("91-9E-EE-F3-DC-2A-99-F7-0C-98-9D-4F-C2-B4-79-AF", WcfRows.Sql("SELECT Password FROM tblHISUser WHERE Id = @p0", userId));
        }

        [Theory]
        [InlineData("already encoded", 11)]
        [InlineData("non-admin", 10)]
        [InlineData("wrong password", 9)]
        [InlineData("unknown user", 1)]
        public void UpdateUserPassword_OtherCases_AnswerTheirId(string situation, int expectedId)
        {
            // The admin login is fetched before the target user exists, and it is reset on each
            // run.
            User admin = WcfRows.Admin();
            int hospitalId = WcfRows.Hospital(out int terminalId);
            string stored = EncryptionHelper.EncodePassword("his-pw", WcfRows.Key);
            string username = "his-" + Guid.NewGuid();
            int userId = WcfRows.HisUser(username, stored, hospitalId);
            // caller is the admin object itself, so the wrong-password case changes only this
            // in-memory login, not the stored admin row.
            User caller = admin;
            if (situation == "non-admin") caller = new User { Username = username, Password = "his-pw", TerminalId = terminalId };
            if (situation == "wrong password") caller.Password = "wrong";
            if (situation == "unknown user") userId = int.MaxValue;

            Assert.Equal(expectedId, brideno.UpdateUserPassword(caller, userId).Id);
            // In every case that names an existing user, the stored password must still be the
            // value seeded above.
            if (situation != "unknown user")
                Assert.Equal(stored, WcfRows.Sql("SELECT Password FROM tblHISUser WHERE Id = @p0", userId));
        }

        [Fact]
        public void Upload_StoresTheFileUnderItsEFileAndSetsFileUrl()
        {
            int efileId = Convert.ToInt32(WcfRows.Sql("INSERT INTO tblEfileSubject (subjectTypeId, NationalCode) VALUES (2, '0012345678')"));
            byte[] contents = { 37, 80, 68, 70, 1, 2, 3 };

            ApiResult<string> result = brideno.Upload(new InputFileViewModel { User = WcfRows.HisLogin(out _), EfileId = efileId.ToString(), FolderName = "ExamResult", fileType = FileType.pdf, fileContents = contents });

            Assert.True(result.status, result.message);
            // The e-file row is read back to get the FileUrl that Upload set.
            string fileUrl = (string)WcfRows.Sql("SELECT FileUrl FROM tblEfileSubject WHERE Id = @p0", efileId);
            // The URL must start with /Uploads/ExamResult/ followed by the e-file id and end in
            // .pdf; the middle part comes from the service.
            Assert.StartsWith("/Uploads/ExamResult/" + efileId + "/", fileUrl);
            Assert.EndsWith(".pdf", fileUrl);
            // pathFile is concatenated rather than combined, because fileUrl begins with '/'.
            Assert.Equal(contents, File.ReadAllBytes(pathFile + fileUrl));
        }

        [Fact]
        public void Upload_UnknownEFile_AnswersStatusFalse()
        {
            // int.MaxValue is used as an e-file id that no seeded row has.
            ApiResult<string> result = brideno.Upload(new InputFileViewModel { User = WcfRows.HisLogin(out _), EfileId = int.MaxValue.ToString(), fileType = FileType.pdf, fileContents = new byte[] { 1 } });

            Assert.False(result.status);
            // The message ends with the id that was not found.
            Assert.Equal("رکورد یافت نشد" + int.MaxValue, result.message);
        }

        [Fact]
        public void OnlyUploadFile_StoresTheFileUnderUploads()
        {
            string name = "only-" + Guid.NewGuid() + ".txt";
            byte[] contents = { 1, 2, 3 };

            ApiResult<string> result = brideno.OnlyUploadFile(new InputFileViewModel { User = WcfRows.HisLogin(out _), FileName = name, fileContents = contents });

            Assert.True(result.status, result.message);
            Assert.Equal(contents, File.ReadAllBytes(Path.Combine(pathFile, "Uploads", name)));
        }

        [Fact]
        public void OnlyUploadFile_NameLeavingUploads_IsRefused()
        {
            string name = "escape-" + Guid.NewGuid() + ".txt";

            // The "../" prefix points one level above Uploads; the file must not appear directly
            // under pathFile.
            ApiResult<string> result = brideno.OnlyUploadFile(new InputFileViewModel { User = WcfRows.HisLogin(out _), FileName = "../" + name, fileContents = new byte[] { 1 } });

            Assert.False(result.status);
            Assert.Equal("نام فایل معتبر نیست", result.message);
            Assert.False(File.Exists(Path.Combine(pathFile, name)));
        }

        [Fact]
        public void Uploads_WithAWrongPassword_AreRefusedAndWriteNoFile()
        {
            // The user exists, but the password sent is not the stored one.
            User user = WcfRows.HisLogin(out _);
            user.Password = "wrong";
            int efileId = Convert.ToInt32(WcfRows.Sql("INSERT INTO tblEfileSubject (subjectTypeId, NationalCode) VALUES (2, '0012345678')"));
            string name = "anonymous-" + Guid.NewGuid() + ".txt";

            ApiResult<string> upload = brideno.Upload(new InputFileViewModel { User = user, EfileId = efileId.ToString(), fileType = FileType.pdf, fileContents = new byte[] { 1 } });
            ApiResult<string> onlyUpload = brideno.OnlyUploadFile(new InputFileViewModel { User = user, FileName = name, fileContents = new byte[] { 1 } });

            // Upload is checked only by status, OnlyUploadFile by its message; the e-file row
            // exists, but its FileUrl column stays NULL, which Sql answers as DBNull.
            Assert.False(upload.status);
            Assert.Equal("اطلاعات ورود به سیستم صحیح نیست", onlyUpload.message);
            Assert.IsType<DBNull>(WcfRows.Sql("SELECT FileUrl FROM tblEfileSubject WHERE Id = @p0", efileId));
            Assert.False(File.Exists(Path.Combine(pathFile, "Uploads", name)));
        }

        [Fact]
        public void Service1_GetData_AnswersATextCarryingTheValue()
        {
            // IService1 comes from the service assembly itself, so no local copy of its contract
            // is needed.
            Assert.Contains("42", service.Channel<IService1>("Service1.svc").GetData(42));
        }

        [Fact]
        public void Service1_GetDataUsingDataContract_AnswersTheCompositeItReceived()
        {
            CompositeType result = service.Channel<IService1>("Service1.svc").GetDataUsingDataContract(new CompositeType { StringValue = "composite" });

            Assert.Equal("composite", result.StringValue);
        }

        [Fact]
        public void Request_BreakingADataAnnotationsRule_AnswersTheValidationFault()
        {
            // The user has no Username, so the call breaks a validation rule before the operation
            // runs, and the fault carries that rule's message.
            var user = new User { TerminalId = 1, Password = "pw" };

            var fault = Assert.Throws<FaultException>(() => brideno.UpdateUserPassword(user, 1));

            Assert.Equal("نام کاربری را وارد کنید", fault.Message);
        }
    }
}
