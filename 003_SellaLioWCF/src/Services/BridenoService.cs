/*
 * Implements a WCF service that lets hospital terminals log in and submit patient e-file records,
 * register visit admissions with reservation and payment rows, upload files, and fetch
 * diagnosis-based post links. Most record operations call Login and then InsertEfile with a
 * numeric subject type. InsertEfile finds the hospital by terminal id, resolves a diagnosis, saves
 * a tblEfileSubject inside a transaction, dispatches to a type-specific insert, and then saves a
 * tblEfileSession whose Guid becomes the returned token. Every database step uses the one Entity
 * Framework context held in a field, so any SaveChanges writes whatever that instance has tracked
 * so far. Public methods turn failures into Message or ApiResult replies with numeric codes, while
 * most private helpers log and rethrow.
 */
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;
using System.Threading.Tasks;
using SellaLio.Domain.Security;
using Repo = SellaLio.Repository.Repositories;
using Health = SellaLio.Model.Entities;
using SellaLio.Model.Helpers;
using SellaLio.WCF.Models;
using SellaLio.WCF.Helpers;
using SellaLio.WCF.Models.DataContractModels;
using System.Configuration;
using System.IO;
using DevTrends.WCFDataAnnotations;
using System.Data.Entity.Validation;
using System.Data.SqlClient;
using System.Linq.Expressions;

namespace SellaLio.WCF.Services
{
    /// <summary>
    /// Applies the DevTrends data-annotation validation behavior to the service, so incoming
    /// operation parameters that carry validation attributes are checked before an operation body
    /// runs.
    /// </summary>
    [ValidateDataAnnotationsBehavior]
    
    public class BridenoService : IBridenoService
    {
        private int _terminalId;
        /// <summary>
        /// Read once per AppDomain from the PasswordEncodingKey app setting. It is passed to
        /// EncryptionHelper.EncodePassword both when Login checks a password and when
        /// UpdateUserPassword re-encodes a stored one, so changing it makes previously encoded
        /// stored passwords stop matching.
        /// </summary>
        private static readonly string key = ConfigurationManager.AppSettings["PasswordEncodingKey"];
        /// <summary>
        /// One Entity Framework context per service instance, used by every method that touches the
        /// database. Because it is shared, a SaveChanges in one helper also writes entities that an
        /// earlier step added but did not save. The order of Add and SaveChanges calls below
        /// therefore decides which rows are written by which save.
        /// </summary>
        private Health.HealthEntities db = new Health.HealthEntities();
        /// <summary>
        /// Receives the AddLog and AddError calls; the last argument is the request's terminal id,
        /// or 0 where none is at hand.
        /// </summary>
        Repo.ILogRepository logRepository = new Repo.LogRepository();
        /// <summary>
        /// Runs the Sp_GetHospital stored procedure and maps its columns onto Hospital by name. On
        /// any error it logs with terminal 0 and returns null rather than an empty list, so callers
        /// must check for null.
        /// </summary>
        public List<Hospital> GetHospitalList()
        {
            try
            {
                return db.Database.SqlQuery<Hospital>("EXECute Sp_GetHospital").ToList();
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "GetHospitalList", "Exception Error", 0);
            }
            return null;
        }
        public async Task<List<Domain.Models.EFile>> GetEFileList(User user)
        {
            return new List<Domain.Models.EFile>();
        }
        /// <summary>
        /// Each Add... wrapper below follows the same pattern: Login checks the credentials carried
        /// in the model, then InsertEfile runs with a fixed subject type id (1 here). A failed
        /// login returns Id 9 without writing anything. Any exception, including one that Login or
        /// InsertEfile rethrows, is logged and answered with Id 12.
        /// </summary>
        public async Task<Message> AddEFileSummary(EFileSummary model)
        {
            try
            {
                // Login also throws on database errors, such as a user row without a hospital;
                // those land in the catch below, not in the Id 9 branch.
                if (Login(model.User))
                {
                    return await this.InsertEfile(1, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddEFileSummary", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }

        }
        /// <summary>
        /// Same flow with subject type 2. InsertEfile routes it to InsertEFileExamResults, and
        /// InitilizeUserResult adds an exam-result link to the reply.
        /// </summary>
        public async Task<Message> AddExamResults(ExamResults model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(2, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddExamResults", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }


        }
        /// <summary>
        /// Subject type 3: InsertEfile first overwrites the saved subject title from the model,
        /// then stores the description as a detail row. InitilizeUserResult adds a subject-result
        /// link.
        /// </summary>
        public async Task<Message> AddImagingResult(ImagingResult model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await InsertEfile(3, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddImagingResult", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 4 routes to InsertEfileDrugs, which may also create tblDrugs rows for codes
        /// it has not seen before.
        /// </summary>
        public async Task<Message> AddPatientDrugs(PatientDrugs model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(4, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddPatientDrugs", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 5 shares the summary path in InsertEfile, so only a single detail row
        /// holding the description is added under the subject.
        /// </summary>
        public async Task<Message> AddDoctorAdvise(DoctorAdvise model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(5, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddDoctorAdvise", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در ثبت اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 6 also uses the plain detail path, the same as types 1 and 5.
        /// </summary>
        public async Task<Message> AddHomeCare(HomeCare model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(6, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddHomeCare", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در ثبت اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 7 runs the Surgery overload of UpdateEFileSubjectTitle before the detail
        /// row is written.
        /// </summary>
        public async Task<Message> AddSurgery(Surgery model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(7, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddSurgery", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در ثبت اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 8 runs the OtherSubject overload of UpdateEFileSubjectTitle, then the
        /// detail path.
        /// </summary>
        public async Task<Message> AddOtherSubject(OtherSubject model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(8, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddOtherSubject", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }
        }

        /// <summary>
        /// Subject type 9 writes a tblEfilePatientAdmission row, may add an emrAdmission through
        /// CreateAddmission, and then adds the detail row. The Message returned is the one from the
        /// detail insert, and errors are logged under the AddOtherSubject name.
        /// </summary>
        public async Task<Message> AddPatientAdmission(PatientAdmission model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(9, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddOtherSubject", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }
        }
        /// <summary>
        /// Subject type 10 writes a tblEfilePatientDischarge row and then the detail row. Like type
        /// 9, its errors are logged under the AddOtherSubject name.
        /// </summary>
        public async Task<Message> AddPatientDischarge(PatientDischarge model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile(10, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddOtherSubject", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }
        }
        /// <summary>
        /// Lets a caller whose username is admin, in any letter case, re-encode another user's
        /// stored password with the configured key; userId is the key of the tblHISUsers row to
        /// change. Result codes: 9 failed login, 10 caller not admin, 1 row not found, 11 stored
        /// value 47 characters long, 7 success, 8 exception. The reply text is logged on every path
        /// except the exception path, which writes an error entry instead.
        /// </summary>
        public async Task<Message> UpdateUserPassword(User user, int userId)
        {
            var result = new Message();
            try
            {
                if (Login(user))
                {
                    // The admin check compares the lowered username and depends on Login having
                    // already matched the credentials for that same name.
                    if (user.Username.ToLower() == "admin")
                    {
                        var userRow = await db.tblHISUsers.FindAsync(userId);
                        if (userRow == null)
                        {
                            result = new Message
                            {
                                Id = 1,
                                Text = "کاربر مورد نظر یافت نشد"
                            };
                        }
                        else if (userRow.Password.Length == 47)
                        {
                            // A stored value of exactly 47 characters is left untouched and
                            // answered with Id 11; a value of any other length goes through
                            // EncodePassword below.
                            result = new Message
                            {
                                Id = 11,
                                Text = "کلمه عبور این کاربر قبلا بروزرسانی شده است"
                            };
                        }
                        else
                        {
                            // The current stored value is itself the input to EncodePassword.
                            // After this save, Login compares the encoded form of the supplied
                            // password against the result.
                            userRow.Password = EncryptionHelper.EncodePassword(userRow.Password, key);
                            // Marking the whole entity Modified makes SaveChangesAsync write all
                            // of its columns, not just Password.
                            db.Entry(userRow).State = EntityState.Modified;
                            await db.SaveChangesAsync();
                            result = new Message
                            {
                                Id = 7,
                                Text = "کلمه عبور با موفقیت تغییر یافت"
                            };
                        }
                    }
                    else
                    {
                        result = new Message
                        {
                            Id = 10,
                            Text = "شما اجازه این کار را ندارید"
                        };
                    }
                }
                else
                {
                    result = new Message
                    {
                        Id = 9,
                        Text = "اطلاعات ورود به سیستم صحیح نیست"
                    };
                }
                logRepository.AddLog("UpdateUserPassword", result.Text, user.TerminalId);
            }
            catch (Exception ex)
            {
                result = new Message
                {
                    Id = 8,
                    Text = "بروزرسانی کلمه عبور با خطا مواجه شد"
                };
                logRepository.AddError(ex, "UpdateUserPassword", result.Text, user.TerminalId);
            }
            return result;
        }

        /// <summary>
        /// Wraps Login into a Message: Id 0 with empty text when the credentials match, Id 9 with
        /// the login error text otherwise.
        /// </summary>
        private Message SignIn(User model)
        {
            if (Login(model))
            {
                return new Message
                {
                    Id = 0,
                    Text = ""
                };
            }
            return new Message
            {
                Id = 9,
                Text = "اطلاعات ورود به سیستم صحیح نیست"
            };
        }
        /// <summary>
        /// Checks a terminal's credentials. The supplied password is encoded with the configured
        /// key and compared with the stored value of the first tblHISUsers row whose username
        /// matches ignoring case. That row's hospital must also carry the same TerminalId as the
        /// request. Each outcome is logged. Errors, for example a null username or password, or a
        /// user row with no hospital, are logged and rethrown, so callers get an exception rather
        /// than false.
        /// </summary>
        private bool Login(User user)
        {
            try
            {
                var encodedPassword = EncryptionHelper.EncodePassword(user.Password, key);
                // Both sides are lowered inside the query so the match ignores case. If two
                // usernames differ only in case, whichever row the database returns first is the
                // one checked.
                var hisuser = db.tblHISUsers.FirstOrDefault(x => x.Username.ToLower() == user.Username.ToLower());
                if (hisuser != null)
                {
                    logRepository.AddLog("Login", "User Found: " + user.Username, user.TerminalId);
                    // A correct password sent from another hospital's terminal fails, so each
                    // account only works from its own hospital's terminal.
                    if (hisuser.tblHospital.TerminalId == user.TerminalId && hisuser.Password == encodedPassword)
                    {
                        return true;
                    }
                    else
                    {
                        logRepository.AddError("Login", "Wrong Pass/Terminal: " + user.Username, user.TerminalId);
                        return false;
                    }
                }
                else
                {
                    logRepository.AddError("Login", "User Not Found: " + user.Username, user.TerminalId);
                    return false;
                }
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "Login", "خطا در پرداژش اطلاعات", user.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Builds Y/MM/DD text: month 3 and day 7 become "03" and "07", while the year is written
        /// unpadded. A null month or day gives "00", because ToString on an empty nullable yields
        /// "" and PadLeft fills it.
        /// </summary>
        private string MakeDate(DO_DATE dodate)
        {
            return $"{dodate.Year}/{dodate.Month.ToString().PadLeft(2, '0')}/{dodate.Day.ToString().PadLeft(2, '0')}";
        }
        /// <summary>
        /// Shared core of the Add... operations; typeId selects the subject kind. The model is cast
        /// to EFileSubejct, so a T that is not one becomes null and the first member access throws.
        /// Steps run in order: find the hospital by terminal, resolve the diagnosis, save the
        /// subject in its own transaction, run the type-specific insert, save a session row, then
        /// fill in the token and link. Codes set here are 14 for a missing hospital or unsaved
        /// subject and 15 for an unknown ICD code. Exceptions are logged with the type id and
        /// rethrown.
        /// </summary>
        private async Task<Message> InsertEfile<T>(int typeId, T model)
        {
            Message result = new Message();
            try
            {

                int terminalId = GetTerminalId(model as EFileSubejct);
                // The hospital is found by the terminal id carried in the request, and a hospital
                // id of 0 is treated the same as no hospital.
                Health.tblHospital hospital = await db.tblHospitals.FirstOrDefaultAsync(x => x.TerminalId == terminalId);
                if (hospital != null && hospital.hospitalId > 0)
                {
                    // GetDiagnosisId returns -1 for an ICD code absent from tblSepasIcdFas, 0 when
                    // no code was sent, and a diagnosis key otherwise. Only -1 leads to the Id 15
                    // reply.
                    var diagnosisId = await GetDiagnosisId(model as EFileSubejct, hospital.hospitalId);
                    if (diagnosisId >= 0)
                    {
                        // InsertEFileSubejct returns a subject with Id 0 when it swallowed an
                        // error, and this check turns that into reply 14. Validation errors are
                        // different: they propagate as exceptions instead.
                        var subject = await InsertEFileSubejct(model as EFileSubejct, typeId, hospital.hospitalId, diagnosisId);
                        if (subject != null && subject.Id > 0)
                        {
                            // A type id not listed here falls through with the empty Message
                            // created above, but it still gets a CaseId, a session row and a token
                            // below.
                            switch (typeId)
                            {
                                case 1://Summary
                                case 5://Doctor Advise
                                case 6://Home Care
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 2://Exam Results
                                    result = await InsertEFileExamResults(subject, model as Models.ExamResults);
                                    break;
                                case 3://Imaging Result
                                    // The UpdateEFileSubjectTitle overload is picked by the static
                                    // type of the cast. The ImagingResult version rethrows on
                                    // failure, while the Surgery and OtherSubject versions log the
                                    // error and let the detail insert go ahead.
                                    subject = await UpdateEFileSubjectTitle(subject, model as ImagingResult);
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 4://Drugs
                                    result = await InsertEfileDrugs(subject, model as PatientDrugs);
                                    break;
                                case 7://Surgery
                                    subject = await UpdateEFileSubjectTitle(subject, model as Surgery);
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 8://Other Subject
                                    subject = await UpdateEFileSubjectTitle(subject, model as OtherSubject);
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 9://Admission
                                    // Both inserts run in sequence, and result ends up holding the
                                    // detail insert's Message. A failure in the admission insert
                                    // therefore only shows up as an exception.
                                    result = await InsertPatientAdmission(subject, model as PatientAdmission);
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 10://Discharge
                                    result = await InsertPatientDischarge(subject, model as PatientDischarge);
                                    result = await InsertEFileDetail(subject, model as Models.EFileSubejct);
                                    break;
                                case 11://Diagnosis
                                    result = await InsertEfileDiagnosis(subject, model as Models.DataContractModels.PatientDiagnosis);
                                    break;
                                case 12://Dicom
                                    // Each DICOM file is saved separately, and result keeps the
                                    // Message of the last one. With an empty DicomFiles list,
                                    // result stays the empty Message created at the top of the
                                    // method.
                                    foreach (var dicomFile in (model as Models.DataContractModels.EFileDicomDto).DicomFiles)
                                        result = await InsertDicomFiles(subject, dicomFile);
                                    break;

                            }
                            // The subject's key is reported as CaseId whatever the branch
                            // returned. For type 9 this replaces the CaseId set by
                            // InsertPatientAdmission with the same value.
                            result.CaseId = subject.Id;

                            //*****SessionId*****
                            Guid sessionId = Guid.NewGuid();
                            // The session row ties a fresh Guid to this subject, hospital, patient
                            // national code and introducing hospital, and expires 30 days after
                            // creation. Its string form is returned as the token and embedded in
                            // result links.
                            Health.tblEfileSession session = new Health.tblEfileSession
                            {
                                Id = sessionId.ToString(),
                                IntroducedHospId = (model as Models.EFileSubejct).IntroducedHospId,
                                NationalCode = (model as EFileSubejct).Patient.NationalCode,
                                HospitalId = hospital.hospitalId,
                                SubjectId = subject.Id,
                                CreateDate = DateTime.Now,
                                ExpireDate= DateTime.Now.AddDays(30)
                            };
                            db.tblEfileSessions.Add(session);
                            // This save runs after the type-specific inserts and outside the
                            // subject's transaction. A failure here leaves the subject and its
                            // detail rows already stored.
                            await db.SaveChangesAsync();
                            //*****SessionId*****
                            result = InitilizeUserResult(result, typeId, hospital.hospitalName, sessionId.ToString());

                            
                        }
                        else
                        {
                            // Reached when InsertEFileSubejct caught an error and returned its
                            // placeholder subject, or returned a subject without a positive key.
                            result.Id = 14;
                            result.Text = "اطلاعات ارسال شده صحیح نمی باشد";
                        }
                    }
                    else
                    {
                        result.Id = 15;
                        result.Text = "کد ICD یافت نشد، لطفا برای تعریف کدهای ICD مربوطه از طریق کنترل پنل برنامه اقدام نمایید";
                    }
                }
                else
                {
                    result.Id = 14;
                    result.Text = "اطلاعات ارسال شده صحیح نمی باشد";
                }
            }
            catch (Exception ex)
            {
                // The model is cast again to read the terminal id for the log entry. The exception
                // is then rethrown, so the calling wrapper answers with code 12.
                logRepository.AddError(ex, "InsertEfile: Subject Type : " + typeId.ToString(), "خطا در پرداژش اطلاعات", (model as Models.EFileSubejct).User.TerminalId);
                throw ex;
            }
            return result;
        }
        /// <summary>
        /// Reads the terminal id from the request's User; a null model or User throws here, and
        /// InsertEfile's catch handles it.
        /// </summary>
        private int GetTerminalId(EFileSubejct model)
        {
            return model.User.TerminalId;
        }
        /// <summary>
        /// Saves a tblEfileSubject built from the request inside a database transaction, together
        /// with any doctor-to-hospital and clinic links it adds. Patient fields are copied onto the
        /// subject. userId is set only when a tblUsers row has the patient's mobile number as its
        /// username, and doctorId is 0 when no doctor matches. A validation failure is rolled back,
        /// logged with all its messages and rethrown. Any other failure is logged and answered with
        /// a new, unsaved subject whose Id is 0.
        /// </summary>
        private async Task<Health.tblEfileSubject> InsertEFileSubejct(EFileSubejct model, int typeId, int hospitalId, int? diagnosisId)
        {

            using (var dbcxtransaction = db.Database.BeginTransaction())
            {
                // A diagnosis id of 0 means no ICD code was sent, so DiagnosisId is stored as null
                // instead.
                if (diagnosisId == 0)
                {
                    diagnosisId = null;
                }

                try
                {
                    // subjectDate keeps the request date as zero-padded text, and subjectDateEn
                    // holds the same date converted by DateHelper.ConvertP2GDate. The .Value calls
                    // throw if any date part is missing, and the generic catch then returns the Id
                    // 0 subject.
                    string subjectDate = MakeDate(model.SubjectDate);
                    DateTime subjectDateEn = DateHelper.ConvertP2GDate(model.SubjectDate.Year.Value, model.SubjectDate.Month.Value, model.SubjectDate.Day.Value);
                    // The creation date, the Persian date text and the time all come from
                    // DateHelper, so the three create fields are filled from the same helper.
                    DateTime createDate = DateHelper.GetSqlDate();
                    string createDateFa = DateHelper.DateFa;
                    TimeSpan createTime = DateHelper.Time;


                    string nationalCode = model.Patient.NationalCode;
                    string mobile = model.Patient.MobileNumber;
                    Health.tblUser user = new Health.tblUser();
                    await db.tblUsers.Where(x => x.userName == mobile || x.userName == nationalCode || x.NationalCode == nationalCode).ToListAsync();
                    // Only the mobile number is matched against userName. When nothing matches,
                    // the subject has no userId, and CreateAddmission later skips adding an
                    // emrAdmission.
                    user = await db.tblUsers.FirstOrDefaultAsync(x => x.userName == mobile);
                    // A missing blood type is stored as an empty string rather than null.
                    string bloodType = model.Patient.BloodType != null ? model.Patient.BloodType.Value : "";

                    Health.tblEfileSubject subject = new Health.tblEfileSubject
                    {
                        ImageUrl = model.ImageUrl,
                        FileUrl = model.ExamFileUrl,
                        IntroducedHospId = model.IntroducedHospId,
                        subjectDate = subjectDate,
                        subjectDateEn = subjectDateEn,
                        subjectTypeId = typeId,
                        subjectTitle = model.Title,
                        NationalCode = model.Patient.NationalCode,
                        PhoneNumber = model.Patient.MobileNumber,
                        FirstName = model.Patient.FirstName,
                        LastName = model.Patient.LastName,
                        BirthDate = $"{model.Patient.BirthDate.Year}/{model.Patient.BirthDate.Month}/{model.Patient.BirthDate.Day}",
                        Gender = model.Patient.Gender.CodedString == "1",
                        Province = model.Patient.LivingPlaceArea.Province.Value,
                        City = model.Patient.LivingPlaceArea.City.Value,
                        HospitalId = hospitalId,
                        DiagnosisId = diagnosisId,
                        BloodType = bloodType,
                        CreateDateEn = createDate,
                        CreateDateFa = createDateFa,
                        CreateTime = createTime,
                    };
                    if (user != null)
                    {
                        subject.userId = user.userId;
                    }
                    // Only a positive AdmissionId is copied; zero or a negative value leaves the
                    // column at its default.
                    if (model.AdmissionId > 0)
                    {
                        subject.AdmissionId = model.AdmissionId;
                    }
                    // Doctors are matched by DoctorateNum against the identifier id sent with the
                    // request.
                    var medCouncilId = model.Doctor.Identifier.Id;
                    var doctorid = 0;
                    var doctor = await db.tblDoctors.FirstOrDefaultAsync(x => x.DoctorateNum == medCouncilId);
                    if (doctor != null && doctor.Id > 0)
                    {
                        // When a known doctor is not yet linked to this hospital, the link is
                        // added. If the hospital has a clinic, the doctor is also added there as
                        // an active clinic doctor, unless that pair already exists. These changes
                        // are saved together with the subject by the SaveChangesAsync below,
                        // inside the same transaction.
                        if (!doctor.tblHospitals.Where(x => x.hospitalId == hospitalId).Any())
                        {
                            var hosp = await db.tblHospitals.FindAsync(hospitalId);
                            doctor.tblHospitals.Add(hosp);
                            var clinic = await db.resClinics.FirstOrDefaultAsync(x => x.HospitalId == hospitalId);
                            if (clinic != null)
                            {
                                if (!await db.resClinicDoctors.AnyAsync(x => x.ClinicId == clinic.Id && x.DoctorId == doctor.Id))
                                    db.resClinicDoctors.Add(new Health.resClinicDoctor { ClinicId = clinic.Id, DoctorId = doctor.Id, IsActive = true });
                            }
                        }

                        doctorid = doctor.Id;
                    }
                    // 0 is stored when no doctor matched, so this method never leaves doctorId
                    // null.
                    subject.doctorId = doctorid;
                    db.tblEfileSubjects.Add(subject);
                    await db.SaveChangesAsync();
                    // Commit runs only after the save succeeds; leaving the using block without it
                    // disposes the transaction uncommitted.
                    dbcxtransaction.Commit();

                    return subject;
                }
                catch (DbEntityValidationException dbExc)
                {
                    // The subject and links are rolled back first. The rethrown exception keeps
                    // the original EntityValidationErrors, and its message lists every property
                    // error joined with semicolons.
                    dbcxtransaction.Rollback();
                    var errorMessages = dbExc.EntityValidationErrors
            .SelectMany(x => x.ValidationErrors)
            .Select(x => x.ErrorMessage);

                    var fullErrorMessage = string.Join("; ", errorMessages);

                    var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                    logRepository.AddError("InsertEFileSubejct", exceptionMessage, model.User.TerminalId);
                    // Throw a new DbEntityValidationException with the improved exception message.
                    throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
                }
                catch (Exception ex)
                {
                    // Errors other than validation failures are not rethrown. The placeholder
                    // subject has Id 0, which InsertEfile reports as code 14.
                    logRepository.AddError(ex, "InsertEFileSubejct", "Exception Error", model.User.TerminalId);
                    return new Health.tblEfileSubject();
                }
            }
        }
        /// <summary>
        /// Sets the subject title from the imaging model and saves it. A failure is logged and
        /// rethrown, which ends InsertEfile before the detail row is written.
        /// </summary>
        private async Task<Health.tblEfileSubject> UpdateEFileSubjectTitle(Health.tblEfileSubject subject, ImagingResult model)
        {
            try
            {
                subject.subjectTitle = model.Title;
                db.Entry(subject).State = EntityState.Modified;
                await db.SaveChangesAsync();
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "UpdateEFileSubjectTitle: ImagingResult", "Exception Error", model.User.TerminalId);
                throw ex;
            }
            return subject;
        }
        /// <summary>
        /// Same update for surgery, except that failures are only logged. The in-memory title
        /// change stays, and InsertEfile continues with the detail insert.
        /// </summary>
        private async Task<Health.tblEfileSubject> UpdateEFileSubjectTitle(Health.tblEfileSubject subject, Surgery model)
        {
            try
            {
                subject.subjectTitle = model.Title;
                db.Entry(subject).State = EntityState.Modified;
                await db.SaveChangesAsync();
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "UpdateEFileSubjectTitle: Surgery", "Exception Error", model.User.TerminalId);
            }
            return subject;
        }
        /// <summary>
        /// Same as the Surgery overload, for other subjects: failures are logged and processing
        /// continues.
        /// </summary>
        private async Task<Health.tblEfileSubject> UpdateEFileSubjectTitle(Health.tblEfileSubject subject, OtherSubject model)
        {
            try
            {
                subject.subjectTitle = model.Title;
                db.Entry(subject).State = EntityState.Modified;
                await db.SaveChangesAsync();
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "UpdateEFileSubjectTitle: OtherSubject", "Exception Error", model.User.TerminalId);
            }
            return subject;
        }

        /// <summary>
        /// Adds one tblEfileDetail holding the request's description through the subject's
        /// navigation collection, so EF fills in the subject key when it saves. Returns Id 0 with
        /// empty text. Validation errors are rethrown with their messages joined; other errors are
        /// logged and rethrown.
        /// </summary>
        private async Task<Message> InsertEFileDetail(Health.tblEfileSubject subject, EFileSubejct model)
        {
            try
            {
                Health.tblEfileDetail detail = new Health.tblEfileDetail
                {
                    description = model.Description,
                };
                // Adding through the collection works because the subject has been tracked by the
                // shared context since InsertEFileSubejct added it.
                subject.tblEfileDetails.Add(detail);
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 0,
                    Text = ""
                };
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertEFileDetail", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertEFileDetail", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Links each requested drug to the subject. Drugs are looked up by Code in tblDrugs and
        /// created when missing, and each link row carries the requested count and consumption. New
        /// drugs are saved one at a time so their keys exist before link rows reference them, while
        /// the links are saved together at the end. Returns Id 0; errors are logged and rethrown.
        /// </summary>
        private async Task<Message> InsertEfileDrugs(Health.tblEfileSubject subject, PatientDrugs model)
        {
            try
            {
                foreach (var item in model.Drugs)
                {
                    var drug = await db.tblDrugs.FirstOrDefaultAsync(x => x.Code == item.Code);
                    // A new drug is saved at once, so a later item with the same code in the same
                    // request finds this row instead of creating a second one.
                    if (drug == null)
                    {
                        drug = new Health.tblDrug
                        {
                            Code = item.Code,
                            Name = item.Name,
                            Description = item.Description
                        };
                        db.tblDrugs.Add(drug);
                        await db.SaveChangesAsync();
                    };
                    // Only drugs with a positive key get a link row; an item whose drug has no
                    // saved key is skipped.
                    if (drug.Id > 0)
                    {
                        Health.tblEFileDrug efiledrug = new Health.tblEFileDrug
                        {
                            SubjectId = subject.Id,
                            DrugId = drug.Id,
                            Count = item.Count,
                            Consumption = item.Consumption,
                        };
                        db.tblEFileDrugs.Add(efiledrug);
                    }
                }
                // With an empty Drugs list nothing is pending, so this save writes nothing and the
                // reply is still Id 0.
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 0
                };
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertEfileDrugs", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertEfileDrugs", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Adds one tblEFileExamResult per exam, copying code, name, value, unit, reference values,
        /// description and type, and saves them in a single call. A validation error on any row
        /// therefore stores none of this batch. Returns Id 0; errors are logged and rethrown.
        /// </summary>
        private async Task<Message> InsertEFileExamResults(Health.tblEfileSubject subject, ExamResults model)
        {
            try
            {
                foreach (var exam in model.Exams)
                {
                    Health.tblEFileExamResult examresult = new Health.tblEFileExamResult()
                    {
                        EFileSubjectId = subject.Id,
                        Code = exam.Code,
                        Name = exam.Name,
                        Value = exam.Value,
                        Unit = exam.Unit,
                        ReferenceValue = exam.RefValues,
                        Description = exam.Description,
                        TypeId = exam.typeId
                    };
                    db.tblEFileExamResults.Add(examresult);
                }
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 0
                };
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
                .SelectMany(x => x.ValidationErrors)
                .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertEFileExamResults", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertEFileExamResults", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Stores the admission date and time for the subject, then tries to add an emrAdmission
        /// through CreateAddmission. Date parts are joined with "/" and not padded, and the time
        /// parts also use "/": hour 9, minute 5, second 0 become "9/5/0". Returns Id 0 with the
        /// subject key as CaseId.
        /// </summary>
        private async Task<Message> InsertPatientAdmission(Health.tblEfileSubject subject, PatientAdmission model)
        {
            try
            {
                Health.tblEfilePatientAdmission admission = new Health.tblEfilePatientAdmission()
                {
                    EFileSubjectId = subject.Id,
                    CreateDate = model.AdmissionDate.Year.ToString() + "/" +
                                    model.AdmissionDate.Month.ToString() + "/" +
                                    model.AdmissionDate.Day.ToString(),
                    CreateTime = model.AdmissionTime.Hour.ToString() + "/" +
                                    model.AdmissionTime.Minute.ToString() + "/" +
                                    model.AdmissionTime.Second.ToString(),
                };
                db.tblEfilePatientAdmissions.Add(admission);
                await db.SaveChangesAsync();


                // Runs after the admission row is saved, and its boolean result is not checked. A
                // subject without a user, or a hospital without a clinic, simply gets no
                // emrAdmission.
                await CreateAddmission(subject);

                return new Message
                {
                    Id = 0,
                    CaseId = subject.Id
                };

            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertPatientAdmission", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertPatientAdmission", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Same shape as InsertPatientAdmission, for the discharge date and time and without the
        /// emrAdmission step. Its generic error is logged under the InsertPatientAdmission name.
        /// </summary>
        private async Task<Message> InsertPatientDischarge(Health.tblEfileSubject subject, PatientDischarge model)
        {
            try
            {
                Health.tblEfilePatientDischarge discharge = new Health.tblEfilePatientDischarge()
                {
                    EFileSubjectId = subject.Id,
                    CreateDate = model.DischargeDate.Year.ToString() + "/" +
                                    model.DischargeDate.Month.ToString() + "/" +
                                    model.DischargeDate.Day.ToString(),
                    CreateTime = model.DischargeTime.Hour.ToString() + "/" +
                                    model.DischargeTime.Minute.ToString() + "/" +
                                    model.DischargeTime.Second.ToString(),
                };
                db.tblEfilePatientDischarges.Add(discharge);
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 0
                };

            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertPatientDischarge", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertPatientAdmission", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }

        /// <summary>
        /// Resolves the diagnosis row to attach to a subject. No ICD code gives 0, and a code
        /// absent from tblSepasIcdFas gives -1. Otherwise it returns the hospital's tblDiagnosis
        /// row with that code, or creates one from the tblSepasIcdFas value and code and saves it
        /// so the new key can be returned. Diagnoses are kept per hospital, so the same code used
        /// at two hospitals yields two rows.
        /// </summary>
        private async Task<int> GetDiagnosisId(EFileSubejct model, int hospitalId)
        {
            try
            {
                if (model.IcdCode != null)
                {
                    var icdfa = await db.tblSepasIcdFas.FirstOrDefaultAsync(x => x.Code == model.IcdCode);
                    if (icdfa != null)
                    {
                        var diagnosis = await db.tblDiagnosis.FirstOrDefaultAsync(x => x.ICDCode == model.IcdCode && x.HospitalId == hospitalId);
                        if (diagnosis != null)
                        {
                            return diagnosis.Id;
                        }
                        else
                        {
                            diagnosis = new Health.tblDiagnosi
                            {
                                Title = icdfa.Value,
                                ICDCode = icdfa.Code,
                                HospitalId = hospitalId
                            };
                            db.tblDiagnosis.Add(diagnosis);
                            await db.SaveChangesAsync();
                            return diagnosis.Id;
                        }

                    }
                    else
                    {
                        return -1;
                    }
                }
                else
                {
                    return 0;
                }
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "GetDiagnosisId", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }

        /// <summary>
        /// Creates a tblUsers row for a patient with the given username, a hashed random numeric
        /// password and the role whose key is 3, then a profile with the patient's details. The
        /// user is saved first so its generated userId can be written into the profile. Errors are
        /// logged and rethrown.
        /// </summary>
        private async Task<Health.tblUser> CreateNewUser(EFileSubejct model, string username)
        {
            try
            {
                Health.tblUser user = new Health.tblUser();

                string nationalCode = model.Patient.NationalCode;
                string mobile = model.Patient.MobileNumber;

                // The random number is drawn between 100000000 and int.MaxValue as passed to
                // RandomHelper, and only its hash is kept.
                string hashedPass = HashHelper.HashPassword(RandomHelper.RandomNumber(100000000, int.MaxValue).ToString());

                // create new User
                user.NationalCode = nationalCode;
                user.registerDate = DateTime.Now.ToString();
                user.userName = username;
                user.hashedPassword = hashedPass;

                // Find Or Create User Role
                var userRole = db.tblRoles.Find(3);
                user.tblRoles.Add(userRole);
                user = db.tblUsers.Add(user);
                await db.SaveChangesAsync();

                string bloodType = model.Patient.BloodType != null ? model.Patient.BloodType.Value : "";

                Health.tblUserProfile userProfile = new Health.tblUserProfile
                {
                    firstName = model.Patient.FirstName,
                    lastName = model.Patient.LastName,
                    birthDay = $"{model.Patient.BirthDate.Year}/{model.Patient.BirthDate.Month}/{model.Patient.BirthDate.Day}",
                    userGender = model.Patient.Gender.CodedString == "1",
                    phoneNumber = model.Patient.MobileNumber,
                    userProvince = model.Patient.LivingPlaceArea.Province.Value,
                    userCity = model.Patient.LivingPlaceArea.City.Value,
                    BloodType = bloodType,
                    MobileConfirmed = false,
                    TypeId = 1,
                    userId = user.userId
                };
                db.tblUserProfiles.Add(userProfile);
                await db.SaveChangesAsync();
                return user;
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "CreateNewUser", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }
        /// <summary>
        /// Adds an emrAdmission for a subject that has a user. It uses the first clinic of the
        /// subject's hospital, the tblSepasCodes row for admission type code 1, the subject's
        /// creation date and its Persian subject date. Returns true only when the row was saved,
        /// and false when the subject has no user or the hospital has no clinic. Missing hospital
        /// or doctor ids become 0. Errors are logged with terminal 0 and rethrown.
        /// </summary>
        private async Task<bool> CreateAddmission(Health.tblEfileSubject subject)
        {
            try
            {
                if (subject.userId.HasValue)
                {
                    var admsnCode = await db.tblSepasCodes.FirstOrDefaultAsync(x => x.TerminologyID == "thritaEHR.admissionType" && x.Code == "1");
                    var clinic = await db.resClinics.FirstOrDefaultAsync(x => x.HospitalId == subject.HospitalId);
                    if (clinic != null)
                    {
                        Health.emrAdmission admsn = new Health.emrAdmission
                        {
                            UserId = subject.userId.Value,
                            ClinicId = clinic.Id,
                            HospitalId = subject.HospitalId.GetValueOrDefault(0),
                            AdmissionDateEn = subject.CreateDateEn.Value,
                            AdmissionDateFa = subject.subjectDate,
                            AdmissionType_CodeId = admsnCode.Id,
                            AttendingDoctorId = subject.doctorId.GetValueOrDefault(0),
                            MedicalRecordNumber = "0",
                            CreateDate = DateTime.Now
                        };
                        db.emrAdmissions.Add(admsn);
                        await db.SaveChangesAsync();
                        return true;
                    }

                }
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("CreateAddmission", exceptionMessage, 0);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "CreateAddmission", "Exception Error", 0);
                throw ex;
            }
            return false;
        }
        /// <summary>
        /// Completes the reply: Token and ClinicName are set for every type, but ResultLink only
        /// for exam results (2) and imaging results (3). SiteMain is read from app settings on each
        /// call and joined directly to the path, so its value has to end with a separator. A
        /// missing setting throws here.
        /// </summary>
        private Message InitilizeUserResult(Message result, int typeId, string hospName, string session_id)
        {
            result.Token = session_id;
            result.ClinicName = hospName;
            string SiteMain = ConfigurationManager.AppSettings["SiteMain"].ToString();
            switch (typeId)
            {
                case 2://Exam Results
                    result.ResultLink = SiteMain + "Survey/ExamResultDetails?session_id=" + session_id;
                    break;
                case 3://Imaging Result
                    result.ResultLink = SiteMain + "Survey/SubjectResultDetails?session_id=" + session_id;
                    break;
            }
            return result;
        }
        /// <summary>
        /// Texts the patient a results link, for subject types 2 and 3 only; other types return
        /// false at once. With no mobile number nothing is sent, yet true is returned. The template
        /// takes the hospital name, the patient's full name, a word chosen by type, and the link.
        /// The gateway's reply is logged, or an empty string when it returns null. Any error is
        /// logged and yields false.
        /// </summary>
        public async Task<bool> SendUserSMS(EFileSubejct model, string session_id, string hospName, int typeId)
        {
            if (typeId != 2 && typeId != 3)
            {
                return false;
            }
            try
            {
                if (model.Patient.MobileNumber != null)
                {
                    string link = "https://results.example/Survey/ExamResultDetails?session_id=" + session_id;
                    string examOrImaging = "آزمایش";
                    if (typeId != 2)
                    {
                        link = "https://results.example/Survey/SubjectResultDetails?session_id=" + session_id;
                        examOrImaging = "تصویربرداری";
                    }
                    string patientName = model.Patient.FirstName + " " + model.Patient.LastName;
                    string smsTemplate = "{0} \n{1} عزیز، خوش آمدید! \nمشاهده نتایج {2}: \n{3} \n";
                    var smsText = String.Format(smsTemplate, hospName, patientName, examOrImaging, link);

                    // Waits one second before each send, so every call takes at least that long.
                    await Task.Delay(1000);
                    string res = SMSHelpers.SendSms(model.Patient.MobileNumber, smsText) ?? "";

                    logRepository.AddLog("SendUserSMS", res, 0);
                }
                return true;
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "SendUserSMS", "Exception Error", 0);
                return false;
            }
        }
        private void SendWelcomeSMS()
        {
        }
        /// <summary>
        /// Runs Sp_Reserve_GetDoctorNearestScheduleToday with clinic, doctor, service type, day
        /// count and reservation type, wrapping the synchronous SqlQuery enumeration in Task.Run.
        /// The parameters are passed positionally in the same order as in the EXEC text. Rows map
        /// onto DoctorAppoinments by column name. Any error is logged and gives an empty list, so
        /// callers see failure the same way as having no slot.
        /// </summary>
        public async Task<IEnumerable<DoctorAppoinments>> GetDoctorNearestScheduleByAppointments(int clinicId, int doctorId, int serviceTypeId = 0, int ReserveTypeId = 0, int days = 7)
        {
            try
            {
                return await Task.Run(() =>
                {
                    System.Data.SqlClient.SqlParameter ClinicId = new SqlParameter("@ClinicId", clinicId);
                    ClinicId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.
                    
                    System.Data.SqlClient.SqlParameter DoctorId = new SqlParameter("@DoctorId", doctorId);
                    DoctorId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter ServiceTypeId = new SqlParameter("@ServiceTypeId", serviceTypeId);
                    ServiceTypeId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter SqlDay = new SqlParameter("@Days", days);
                    DoctorId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter SqlReserveTypeId = new SqlParameter("@ReserveTypeId", ReserveTypeId);
                    SqlReserveTypeId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    return db.Database.SqlQuery<DoctorAppoinments>("exec [Sp_Reserve_GetDoctorNearestScheduleToday] @ClinicId, @DoctorId, @ServiceTypeId, @Days,@ReserveTypeId", ClinicId, DoctorId, ServiceTypeId , SqlDay, SqlReserveTypeId).ToList();
                });
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "GetDoctorNearestScheduleByAppointments", "Exception Error", 0);
                return new List<DoctorAppoinments>();
            }
        }
        /// <summary>
        /// Runs Sp_Reserve_GetDoctorEmptyAppointments for one clinic and doctor with reservation
        /// type 3, over a window from now to eight hours later. Returns the first row, or null when
        /// there is none. Errors are logged and rethrown.
        /// </summary>
        private async Task<Appointment> GetDoctorEmptyAppointments(AdmisionModel model,int serviceid, int  ClinicId , int  DoctorId ,bool isGregorianDate = false)
        {
            try
            {
                return await Task.Run(() =>
                {
                    System.Data.SqlClient.SqlParameter clinicId= new SqlParameter("@ClinicId", ClinicId);
                    clinicId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.
                    
                    System.Data.SqlClient.SqlParameter doctorId = new SqlParameter("@DoctorId", DoctorId);
                    doctorId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.
                    

                    System.Data.SqlClient.SqlParameter shiftId = new SqlParameter("@ShiftId", System.Data.SqlDbType.BigInt);
                    shiftId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter ServiceId = new SqlParameter("@ServiceId", serviceid);
                    ServiceId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter ReserveTypeId = new SqlParameter("@ReserveTypeId", 3);
                    ReserveTypeId.SqlDbType = System.Data.SqlDbType.Int;//it isn't necessary.

                    System.Data.SqlClient.SqlParameter FromDate = new SqlParameter("@FromDate", System.Data.SqlDbType.Date);
                    FromDate.Value = DateTime.Now.ToString();

                    System.Data.SqlClient.SqlParameter ToDate = new SqlParameter("@ToDate", System.Data.SqlDbType.Date);
                    ToDate.Value = DateTime.Now.AddHours(8).ToString();

                    return db.Database.SqlQuery<Appointment>("exec [Sp_Reserve_GetDoctorEmptyAppointments] @ClinicId, @DoctorId, @ShiftId, @ServiceId, @ReserveTypeId, @FromDate, @ToDate", clinicId, doctorId, shiftId , ServiceId, ReserveTypeId, FromDate, ToDate).FirstOrDefault();
                });
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "GetDoctorEmptyAppointments", "Exception Error", 0);
                throw ex;
            }
        }
        /// <summary>
        /// Registers a visit sent by a terminal as a reservation, a sales transaction, a payment
        /// and an emrAdmission. Order: fix the admission date, check login, look up hospital,
        /// clinic and the doctor at that clinic, find or create the patient user, map insurance and
        /// service codes, take the nearest slot, then add the rows and save them with one
        /// SaveChanges. Success returns Id 1 and CaseId 1. Every failure returns Id 0 and CaseId 0
        /// with the error text, and is logged.
        /// </summary>
        public async Task<Message> CreateAddmissionForVisit(AdmisionModel model)
        {
            try
            {
                // When only the Persian date parts are sent, they are joined as Y/M/D and
                // converted with ShamsiToMiladi. When both forms are missing, the visit is refused
                // before any credential check.
                if (model.VisitInfo.AdmissionDateEn == null)
                {
                    if (model.VisitInfo.AdmissionDate != null)
                    {
                        string admissionDate = $"{model.VisitInfo.AdmissionDate.Year}/{model.VisitInfo.AdmissionDate.Month}/{model.VisitInfo.AdmissionDate.Day}";
                        model.VisitInfo.AdmissionDateEn = admissionDate.ShamsiToMiladi();
                    }
                    else
                    {
                        var error = "تاریخ پذیرش الزامی می باشد_" + model.PersonInfo.NationalCode;
                        logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                        return new Message
                        {
                            Id = 0,
                            CaseId = 0,
                            Text = error
                        };
                    }

                }
                // Unlike the Add... operations, a failed login here replies Id 0 rather than 9.
                if (!Login(model.user))
                {
                    var error = "نام کاربری یا رمز عبور جهت ارسال پذیرش ها نادرست است";
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = error
                    };
                }
                var hospital = await db.tblHospitals.FirstOrDefaultAsync(x => x.TerminalId == model.user.TerminalId);
                // A hospital id of 0 is treated the same as no hospital for this terminal.
                if (hospital == null || hospital.hospitalId == 0)
                {
                    var error = "کلینیک شما در سامانه طب 20 ثبت نشده است. _" + model.user.TerminalId;
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = error
                    };
                }
                // The hospital's first clinic is used for the doctor lookup, the shift, the
                // reservation and the admission.
                var clinic = db.resClinics.Where(x => x.HospitalId == hospital.hospitalId).FirstOrDefault();
                if (clinic == null)
                {
                    var error = "کلینیک شما در سامانه طب 20 ثبت نشده است.";
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = error
                    };
                }

                // The doctor must already be linked to this clinic through resClinicDoctors with a
                // matching DoctorateNum. The error text carries the identifier and the clinic id.
                var doctor = db.resClinicDoctors.Where(x => x.ClinicId == clinic.Id && x.tblDoctor.DoctorateNum== model.HealthcareProvider.Identifier.Id).FirstOrDefault();
                if (doctor == null)
                {
                    var error = $"پزشک در سامانه طب 20 ثبت نشده است. شماره نظام پزشکی: " +
                        $" $$$ Sh_Nezam= {model.HealthcareProvider.Identifier.Id} $$$" +
                        $"$$$$ **{clinic.Id} ****";
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = error
                    };
                }
                #region BirthDate
                // The birth date is kept as unpadded Y-M-D with dashes, or an empty string when
                // absent. It is reused on the profile, the reservation and the admission.
                string BirthDate = "";
                if (model.PersonInfo.BirthDate != null)
                {
                    BirthDate = model.PersonInfo.BirthDate.Year + "-" + model.PersonInfo.BirthDate.Month + "-" + model.PersonInfo.BirthDate.Day;
                }
                #endregion
                // Patients are matched by national code. A new user gets the national code as
                // username, a hashed random password, role 3, and a profile with the clinic's
                // city. This part is saved and committed in its own transaction before the rest,
                // so a new user remains even when a later step fails.
                var user = db.tblUsers.Where(x => x.NationalCode == model.PersonInfo.NationalCode).FirstOrDefault();
                using (var dboContextTransaction = db.Database.BeginTransaction())
                {
                    if (user == null)
                    {
                        string hashedPass = PasswordHelper.HashPassword(RandomHelper.RandomNumber(100000000, int.MaxValue).ToString());
                        user = new Health.tblUser()
                        {
                            userName = model.PersonInfo.NationalCode,
                            hashedPassword = hashedPass,
                            Email = "",
                            confirmed = true,
                            registerDate = DateTime.Now.Date.ToShortDateString(),
                            NationalCode=model.PersonInfo.NationalCode,
                        };

                        var userRole = db.tblRoles.Find(3);
                        user.tblRoles.Add(userRole);

                        // Save User
                        user = db.tblUsers.Add(user);

                        // Save Profile
                        Health.tblUserProfile userProfile = new Health.tblUserProfile
                        {
                            firstName = model.PersonInfo.FirstName,
                            lastName = model.PersonInfo.LastName,
                            phoneNumber = model.PersonInfo.MobileNumber,
                            birthDay = BirthDate,
                            userImage = "",
                            CityId = clinic.CityId,
                            TypeId = 1,
                            MobileConfirmed = true,
                            userGender = true,
                            tblUser = user
                        };
                        db.tblUserProfiles.Add(userProfile);
                    }
                    db.SaveChanges();
                    dboContextTransaction.Commit();
                }
                // Insurance codes are mapped through Sepas_HIS_Code rows with CoddingSystem 6. The
                // HIS code must be present, and it must parse as an integer when the reservation's
                // InsuranceId is filled.
                var insuranceMapping = db.Sepas_HIS_Code.Where(x => x.CoddingSystem == 6 && x.SepasCode == model.Insurance.InsuranceCode).FirstOrDefault();
                if (insuranceMapping == null || insuranceMapping.HISCode == null || insuranceMapping.HISCode == "")
                {
                    var error = "خطا در مپ کد بیمه_" + model.Insurance.InsuranceCode;
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = error
                    };
                }

                // Takes the clinic's first active shift. Its Id is read when the reservation is
                // built, so a clinic with no active shift ends in the catch block, and the
                // exception message becomes the reply.
                Health.resShift shift = await db.resShifts.FirstOrDefaultAsync(x => x.ClinicId == clinic.Id && x.IsActive);

                // Service codes map through CoddingSystem 311. An unmapped code is logged, and
                // service type "1" is used instead of refusing the visit.
                var serviceMapping = db.Sepas_HIS_Code.Where(x => x.CoddingSystem == 311 && x.SepasCode == model.Service.ServiceCode).FirstOrDefault();
                var serviceTypeid = "1";
                if (serviceMapping == null || serviceMapping.HISCode == null || serviceMapping.HISCode == "")
                {
                    var error = "خطا در مپ کد خدمت_" + model.Service.ServiceCode;
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                }
                else
                {
                    serviceTypeid = serviceMapping.HISCode;
                }
                int ticketNumber = 0;
                long? appointmentId = null;
                // The first returned slot supplies the ticket number and the appointment id. With
                // no slot, they stay 0 and null.
                var nearestSchedules = await GetDoctorNearestScheduleByAppointments(clinic.Id, doctor.DoctorId, int.Parse(serviceTypeid));
                if (nearestSchedules != null && nearestSchedules.Any())
                {
                    ticketNumber = nearestSchedules.First().AppointmentNumber;
                    appointmentId = nearestSchedules.First().id;

                };

                // VisitInfo.cost is parsed with long.Parse for the reservation cost, the paid
                // price and the payment amount; "250000" gives 250000 in all three. Non-numeric
                // text throws and is reported through the catch.
                var reservtransaction = new Health.resReserveInfoTransaction
                {
                    DoctorId = doctor.DoctorId,
                    NationalCode = model.PersonInfo.NationalCode,
                    FirstName = model.PersonInfo.FirstName,
                    LastName = model.PersonInfo.LastName,
                    BirthDate = BirthDate,
                    TellNumber = model.PersonInfo.MobileNumber,
                    InsuranceId = int.Parse(insuranceMapping.HISCode),
                    InsuranceNumber = model.Insurance.InsuranceNumber,
                    Cost = long.Parse(model.VisitInfo.cost),
                    UserId = user.userId,
                    ReferalID = model.VisitInfo.referalId,
                    CreateDateTime = DateTime.Now,
                    ServiceTypeId = int.Parse(serviceTypeid),
                    ReserveTypeId = 3,
                    ReserveDate = model.VisitInfo.AdmissionDateEn.Value,
                    AppointmentId = appointmentId,
                    TicketNumber = ticketNumber,
                    ShiftId = shift.Id,
                    BankRequestKey = model.Insurance.InsuranceDate
                };
                // A clinic city id of 0 or less is stored as null.
                if (clinic.CityId > 0)
                {
                    reservtransaction.CityId = clinic.CityId;
                }
                else
                {
                    reservtransaction.CityId = null;
                }
                // Reservation, transaction and payment are linked through navigation properties
                // and only tracked at this point. Nothing is written until the SaveChanges in the
                // admission branch, which stores them together with the admission.
                reservtransaction = db.resReserveInfoTransactions.Add(reservtransaction);

                var salesTransaction = new Health.tblTransaction
                {
                    resReserveInfoTransaction = reservtransaction,
                    UserId = user.userId,
                    PaidPrice = long.Parse(model.VisitInfo.cost),
                    CreditAmount = 0,
                    CreateDate = DateTime.Now,
                    TypeId = 8,
                    ServiceTypeId = 2,
                };

                salesTransaction = db.tblTransactions.Add(salesTransaction);

                var payment = new Health.tblPayment
                {
                    tblTransaction = salesTransaction,
                    Amount = long.Parse(model.VisitInfo.cost),
                    IsPaid = true,
                    PaymentDate = DateTime.Now,
                    Commission = 0,
                };

                payment = db.tblPayments.Add(payment);

                #region Admission
                // The admission type is the tblSepasCodes row with the admission-type terminology
                // and code 1, the same row CreateAddmission uses.
                var admissiontype = db.tblSepasCodes.Where(x => x.TerminologyID == "thritaEHR.admissionType" && x.Code == "1").FirstOrDefault();
                if (admissiontype == null || admissiontype.Id == 0)
                {
                    var error = "خطا در مپ کد پذیرش";
                    logRepository.AddError("CreateAddmissionForVisit", error, model.user.TerminalId);
                    return new Message
                    {
                        Id = 0,
                        CaseId = 0,
                        Text = "خطا در مپ کد نوع پذیرش"
                    };
                }
                else
                {
                    Health.emrAdmission admsn = new Health.emrAdmission
                    {
                        resReserveInfoTransaction = reservtransaction,
                        tblUser = user,
                        NationalCode = model.PersonInfo.NationalCode,
                        FirstName = model.PersonInfo.FirstName,
                        LastName = model.PersonInfo.LastName,
                        PhoneNumber = model.PersonInfo.MobileNumber,
                        BirthDate = BirthDate,
                        TypeId = 1,
                        ClinicId = clinic.Id,
                        HospitalId = hospital.hospitalId,
                        AdmissionDateEn = model.VisitInfo.AdmissionDateEn.Value,
                        AdmissionDateFa = DateHelper.PersianDateHelper.GetShortDate(model.VisitInfo.AdmissionDateEn.Value) ,
                        AdmissionType_CodeId = admissiontype.Id,
                        AttendingDoctorId = doctor.DoctorId,
                        MedicalRecordNumber = model.VisitInfo.AdmissionId,
                        CreateDate = DateTime.Now
                    };
                    db.emrAdmissions.Add(admsn);

                    // The slot chosen above, when found, is set to Reserved and saved together
                    // with the reservation and the admission.
                    var resDoctorAppointment = await db.resDoctorAppointments.FindAsync(appointmentId);
                    if (resDoctorAppointment != null)
                    {
                        resDoctorAppointment.StatusId = (int)Appointment.Status.Reserved;
                        db.Entry(resDoctorAppointment).State = EntityState.Modified;
                    }
                    db.SaveChanges();
                    logRepository.AddLog("CreateAddmissionForVisit", $"Saved! emr admisionId: {admsn.Id}", model.user.TerminalId);
                }
                #endregion
                return new Message()
                {
                    Id = 1,
                    CaseId = 1,
                    Text = ""
                };
            }
            catch (Exception ex)
            {
                // Errors are logged under the GetDoctorNearestScheduleByAppointments name, and the
                // exception message is returned as the reply text.
                logRepository.AddError(ex, "GetDoctorNearestScheduleByAppointments", "Exception Error", model.user.TerminalId);
                return new Message
                {
                    Id = 0,
                    CaseId = 0,
                    Text = ex.Message
                };
            }
        }
        /// <summary>
        /// After Login succeeds, writes the uploaded bytes into Uploads under the PathFile root
        /// using the client's file name, overwriting any file with that name. IsInsideFolder must
        /// first confirm that the name resolves inside Uploads. No entity is changed, and the reply
        /// has status true with empty data. Errors come back as the exception text in both message
        /// and data.
        /// </summary>
        public async Task<ApiResult<string>> OnlyUploadFile(InputFileViewModel input)
        {
            try
            {
                if (!Login(input.User))
                {
                    return new ApiResult<string>
                    {
                        data = "",
                        status = false,
                        message = "اطلاعات ورود به سیستم صحیح نیست"
                    };
                }
                var _rootPath = ConfigurationManager.AppSettings["PathFile"].ToString();
                var _uploadsFolderPath = "/Uploads/";
                string fileName = string.Empty;
                // An empty name is refused, and so is a name whose ".." segments climb out of
                // Uploads when the path is resolved.
                if (string.IsNullOrEmpty(input.FileName) || !IsInsideFolder(_rootPath + "/" + _uploadsFolderPath, _rootPath + "/" + _uploadsFolderPath + "/" + input.FileName))
                {
                    return new ApiResult<string>
                    {
                        data = "",
                        status = false,
                        message = "نام فایل معتبر نیست"
                    };
                }
                // The folder is created on first use, so a fresh PathFile root needs no manual
                // setup.
                if (!Directory.Exists(_rootPath + "/" + _uploadsFolderPath))
                {
                    Directory.CreateDirectory(_rootPath + "/" + _uploadsFolderPath);
                }
                System.IO.File.WriteAllBytes(_rootPath + "/" + _uploadsFolderPath + "/" + input.FileName, input.fileContents);
                fileName = $"{_uploadsFolderPath}/{input.FileName}";
                await db.SaveChangesAsync();
                return new ApiResult<string>
                {
                    data = "",
                    status = true,
                    message = "اپلود انجام شد"

                };
            }
            catch (Exception ex)
            {
                return new ApiResult<string>
                {
                    data = ex.ToString(),
                    status = false,
                    message = ex.ToString()
                };
            }

        }
        /// <summary>
        /// Stores an uploaded file for an existing e-file subject. The EfileId is parsed as a
        /// 64-bit integer. The file gets a Guid name with the FileType member name as its extension
        /// and goes into Uploads/FolderName/EfileId under PathFile. The subject's FileUrl is then
        /// set to that relative path and saved, replacing any earlier link. Errors, including an
        /// unparsable id, come back as the exception text.
        /// </summary>
        public async Task<ApiResult<string>> Upload(InputFileViewModel input)
        {
            try
            {
                if (!Login(input.User))
                {
                    return new ApiResult<string>
                    {
                        data = "",
                        status = false,
                        message = "اطلاعات ورود به سیستم صحیح نیست"
                    };
                }
                Health.tblEfileSubject efile = db.tblEfileSubjects.Find(Int64.Parse(input.EfileId));
                if (efile == null)
                {
                    return new ApiResult<string>
                    {
                        status = false,
                        message = "رکورد یافت نشد" + input.EfileId,
                        data = "رکورد یافت نشد" + input.EfileId
                    };
                }
                var _rootPath = ConfigurationManager.AppSettings["PathFile"].ToString();
                // Enum.GetName returns the member name as declared, so a member named X gives
                // "<guid>.X". A value that matches no member gives null, and the name ends in a
                // bare dot.
                string fileName = Guid.NewGuid().ToString() + "." + Enum.GetName(typeof(FileType), input.fileType);
                var _uploadsFolderPath = $"/Uploads/{input.FolderName}/{input.EfileId}";
                // The check is against Uploads itself, so FolderName may contain subfolders, but
                // any ".." that climbs above Uploads is refused.
                if (!IsInsideFolder(_rootPath + "/Uploads/", _rootPath + "/" + _uploadsFolderPath + "/" + fileName))
                {
                    return new ApiResult<string>
                    {
                        data = "",
                        status = false,
                        message = "نام پوشه معتبر نیست"
                    };
                }
                if (!Directory.Exists(_rootPath + "/" + _uploadsFolderPath))
                {
                    Directory.CreateDirectory(_rootPath + "/" + _uploadsFolderPath);
                }
                System.IO.File.WriteAllBytes(_rootPath + "/" + _uploadsFolderPath + "/" + fileName, input.fileContents);
                efile.FileUrl = _uploadsFolderPath + "/" + fileName;
                db.Entry(efile).State = EntityState.Modified;
                await db.SaveChangesAsync();
                return new ApiResult<string>
                {
                    data = "",
                    status = true,
                    message = "اپلود انجام شد"

                };
            }
            catch (Exception ex)
            {
                return new ApiResult<string>
                {
                    data = ex.ToString(),
                    status = false,
                    message = ex.ToString()
                };
            }

        }
        /// <summary>
        /// Returns true only when the fully resolved path lies strictly below baseFolder, comparing
        /// without regard to case. The base is normalised to end in exactly one separator, so a
        /// sibling such as Uploads2 does not count as inside Uploads. The length check rejects the
        /// base folder itself. Example: with base R/Uploads/, R/Uploads/a.txt passes, while
        /// R/Uploads/../a.txt resolves to R/a.txt and fails.
        /// </summary>
        private static bool IsInsideFolder(string baseFolder, string path)
        {
            string basePath = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(path);
            return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) && fullPath.Length > basePath.Length;
        }
        /// <summary>
        /// Subject type 11: InsertEfile stores one diagnosis row per item through
        /// InsertEfileDiagnosis.
        /// </summary>
        public async Task<Message> AddEfileDiagnosis(Models.DataContractModels.PatientDiagnosis model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile<Models.DataContractModels.PatientDiagnosis>(11, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddEfileDiagnosis", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }

        }
        /// <summary>
        /// Adds one tblEfileDiagnosis row per item with its ICD code, name, type and severity, and
        /// saves them all in one call. It replies Id 200, where the other inserts use 0. Errors are
        /// logged and rethrown.
        /// </summary>
        private async Task<Message> InsertEfileDiagnosis(Health.tblEfileSubject subject, Models.DataContractModels.PatientDiagnosis model)
        {
            try
            {
                foreach (Models.DataContractModels.Diagnosis item in model.Diagnosis)
                {
                    Health.tblEfileDiagnosi efileDiagnosis = new Health.tblEfileDiagnosi
                    {
                        EfileSubjectId = subject.Id,
                        ICDCode = item.ICDCode,
                        ICDName = item.ICDName,
                        ICDType = item.ICDType,
                        Severity = item.Severity
                    };
                    db.tblEfileDiagnosis.Add(efileDiagnosis);
                }
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 200
                };
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertEfileDiagnosis", exceptionMessage, model.User.TerminalId);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertEfileDiagnosis", "Exception Error", model.User.TerminalId);
                throw ex;
            }
        }


        /// <summary>
        /// Returns diagnosis-based post links for a patient. The date is today unless a Persian
        /// date is given. Codes come from diagnoses on subjects with that national code created on
        /// that day, kept only where they also exist in tblSepasCodes, and are then matched to
        /// tblPostDiagnosisSepas rows. No codes, or no matching posts, give status false with null
        /// data. Errors give status false with the exception text.
        /// </summary>
        public  async Task<ApiResult<List<ResponsePostDiagnosisPatientViewModel>>> GetAmoozeshUrlByDiagnosis(string NationalCode, string Date = "")
        {
            try
            {
                DateTime DateConvert = DateTime.Now.Date;
                if (!string.IsNullOrEmpty(Date)) {
                    DateConvert = Date.ShamsiToMiladi().Date;
                }
                // TruncateTime compares date parts only, so a subject created at any time on that
                // day matches. A code can appear more than once here; the Contains filter below
                // handles repeats.
                string[] SepasCodes =await (from efd in db.tblEfileDiagnosis 
                                       join sepas in db.tblSepasCodes on efd.ICDCode equals sepas.Code
                                       where efd.tblEfileSubject.NationalCode == NationalCode
                                       && DbFunctions.TruncateTime(efd.tblEfileSubject.CreateDateEn) == DbFunctions.TruncateTime(DateConvert)
                                       select sepas.Code).ToArrayAsync();
                List<Health.tblPostDiagnosisSepa> PostDiagnosisSepas = new List<Health.tblPostDiagnosisSepa>();
                if (SepasCodes.Any())
                {
                    PostDiagnosisSepas = await db.tblPostDiagnosisSepas.Where(x => SepasCodes.Contains(x.SepasCode)).ToListAsync();
                    if (PostDiagnosisSepas.Count == 0)
                    {
                        return new ApiResult<List<ResponsePostDiagnosisPatientViewModel>>()
                        {
                            data = null,
                            message = "آموزش یافت نشد",
                            status = false
                        };
                    }
                    else
                    {
                        return new ApiResult<List<ResponsePostDiagnosisPatientViewModel>>()
                        {
                            data =await CreatePostDiagnosisPatientsAsync(PostDiagnosisSepas,NationalCode),
                            message = "عملیات با موفقیت انجام شد",
                            status = true
                        };
                    }
                }

                return new ApiResult<List<ResponsePostDiagnosisPatientViewModel>>()
                {
                    data = null,
                    message = "آموزش یا کد ملی یافت نشد",
                    status = false
                };

            }
            catch (Exception ex)
            {
                
                return new ApiResult<List<ResponsePostDiagnosisPatientViewModel>>()
                {
                    data = null,
                    message = "خطا ایحاد گردید"+ex.ToString(),
                    status = false
                };
            }
        }


        /// <summary>
        /// Builds one link per post row. It reuses the patient's existing token for that post's
        /// diagnosis, or creates a new tblPostDiagnosisPatients row with a fresh token. All new
        /// rows are saved in one call at the end.
        /// </summary>
        private async Task<List<ResponsePostDiagnosisPatientViewModel>> CreatePostDiagnosisPatientsAsync(List<Health.tblPostDiagnosisSepa> PostDiagnosisSepas, string NationalCode)
        {
            List<ResponsePostDiagnosisPatientViewModel> patientLinks = new List<ResponsePostDiagnosisPatientViewModel>();
            foreach (var item in PostDiagnosisSepas)
            {
                string token = "";
                bool IsExistToken = true;
                // A candidate token is redrawn until it is neither stored in the table nor already
                // used earlier in this batch. The drawn token is discarded when the patient
                // already has a row for this diagnosis.
                do
                {
                    token = NextSecureToken().ToString();
                    IsExistToken = db.tblPostDiagnosisPatients.Any(x => x.Token == token);
                    if (!IsExistToken)
                    {
                        IsExistToken = patientLinks.Any(x => x.Token == token);
                    }
                }
                while (IsExistToken);
                
                // Existing rows are matched by national code, and by PostDiagnosisId equal to the
                // post row's DiagnosisId.
                var patientPost=await db.tblPostDiagnosisPatients.FirstOrDefaultAsync(x => x.NationalCode == NationalCode && item.DiagnosisId == x.PostDiagnosisId);
                if (patientPost == null)
                {
                    db.tblPostDiagnosisPatients.Add(new Health.tblPostDiagnosisPatient()
                    {
                        CreateDate = DateTime.Now,
                        PostDiagnosisId = item.DiagnosisId,
                        NationalCode = NationalCode,
                        Token = token
                    });
                }
                else
                {
                    token = patientPost.Token;
                }
                patientLinks.Add(new ResponsePostDiagnosisPatientViewModel()
                {
                    Token = token,
                    Url = "http://posts.example/Posts/Diagnosis/" + token
                });
            }
            await db.SaveChangesAsync();
            return patientLinks;
        }

        /// <summary>
        /// Draws four bytes from the cryptographic generator and reads them as an unsigned integer.
        /// The remainder modulo 888888 plus 111111 maps it into 111111 to 999998. Example: 1000000
        /// mod 888888 is 111112, giving 222223.
        /// </summary>
        private static int NextSecureToken()
        {
            using (var rng = System.Security.Cryptography.RandomNumberGenerator.Create())
            {
                var bytes = new byte[4];
                rng.GetBytes(bytes);
                uint value = BitConverter.ToUInt32(bytes, 0);
                return 111111 + (int)(value % (999999 - 111111));
            }
        }

        /// <summary>
        /// Subject type 12: InsertEfile stores one row per DICOM file link in the request.
        /// </summary>
        public async Task<Message> AddPacsFiles(Models.DataContractModels.EFileDicomDto model)
        {
            try
            {
                if (Login(model.User))
                {
                    return await this.InsertEfile<Models.DataContractModels.EFileDicomDto>(12, model);
                }
                return new Message
                {
                    Id = 9,
                    Text = "اطلاعات ورود به سیستم صحیح نیست"
                };
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "AddPacsFiles", "خطا در پرداژش اطلاعات", model.User.TerminalId);
                return new Message
                {
                    Id = 12,
                    Text = "خطا در پرداژش اطلاعات"
                };
            }

        }

        /// <summary>
        /// Stores one tblEFileDicom row with the file URL for the subject and saves it immediately,
        /// replying Id 200. Errors are logged with terminal 0 and rethrown.
        /// </summary>
        private async Task<Message> InsertDicomFiles(Health.tblEfileSubject subject, Models.DataContractModels.DicomFile model)
        {
            try
            {
                Health.tblEFileDicom EFileDicom = new Health.tblEFileDicom
                {
                    EFileSubjectId = subject.Id,
                    UrlFile = model.UrlFile,
                };
                db.tblEFileDicoms.Add(EFileDicom);
                await db.SaveChangesAsync();
                return new Message
                {
                    Id = 200
                };
            }
            catch (DbEntityValidationException dbExc)
            {
                var errorMessages = dbExc.EntityValidationErrors
        .SelectMany(x => x.ValidationErrors)
        .Select(x => x.ErrorMessage);

                var fullErrorMessage = string.Join("; ", errorMessages);

                var exceptionMessage = dbExc.Message + " The validation errors are: " + fullErrorMessage;
                logRepository.AddError("InsertDicomFiles", exceptionMessage, 0);
                // Throw a new DbEntityValidationException with the improved exception message.
                throw new DbEntityValidationException(exceptionMessage, dbExc.EntityValidationErrors);
            }
            catch (Exception ex)
            {
                logRepository.AddError(ex, "InsertDicomFiles", "Exception Error", 0);
                throw ex;
            }
        }
    }

}
