/*
 * Declares plain data classes, each holding only public get/set auto-properties and no methods, so
 * an instance is a mutable bag of values that callers fill and read in any order. No type here
 * inherits from or refers to another, and several have identical member lists yet remain distinct
 * types that cannot be assigned to one another. Value-type members declared without Nullable<>
 * always hold a value, falling back to the type's default (0, false, DateTime.MinValue) when
 * nothing is assigned, while Nullable<> members and strings can also be null. Many dates and lists
 * are carried as strings and are neither parsed nor validated here.
 */
using System;
using System.ComponentModel.DataAnnotations.Schema;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// Holds one vaccination entry with its injection date in two forms: a nullable DateTime and a
    /// separate string. Nothing keeps the two in step, so setting one leaves the other unchanged.
    /// </summary>
    public class SP_EMR_GetVaccination_Result
    {
        public int Id { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// Nullable&lt;System.DateTime&gt; is the same type as DateTime?, so HasValue is false when
        /// no date was set rather than holding DateTime.MinValue.
        /// </summary>
        public Nullable<System.DateTime> InjectionDateEn { get; set; }
        public string InjectionDateFa { get; set; }
        public string PlanCourse { get; set; }
        public string VaccinationPlan { get; set; }
        public string Vaccine { get; set; }
        /// <summary>
        /// The lower-case name stands as declared; C# member names are case-sensitive, so any code
        /// that looks this property up by name must match "time" exactly.
        /// </summary>
        public string time { get; set; }
    }
    /// <summary>
    /// Carries vital-sign readings as nullable doubles, so a missing reading stays null instead of
    /// becoming 0.0, which would read as a real measurement.
    /// </summary>
    public class SP_EMR_GetVitalSigns_Result
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> PulseRate { get; set; }
        public Nullable<double> RespiratoryRate { get; set; }
        public Nullable<double> Temperature { get; set; }
        /// <summary>
        /// Only the numeric code is held here; no title or lookup for the location is carried by
        /// this class.
        /// </summary>
        public Nullable<int> TemperatureLocation_CodeId { get; set; }
    }
    /// <summary>
    /// Member order differs from most other classes, with Note first. Auto-properties are
    /// independent, so declaration order has no effect on how values are stored.
    /// </summary>
    public class SP_EMR_Get_Physiotherapy_Result
    {
        public string Note { get; set; }
        public int Id { get; set; }
        public string ExpiryDateFa { get; set; }
    }


    /// <summary>
    /// The id/title shape recurs in several lookup classes below. Each is still its own type, so a
    /// list of one cannot be passed where a list of another is expected without copying.
    /// </summary>
    public class Sp_GetAllBanks_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string logoUrl { get; set; }
    }
    public class Sp_GetAllDialects_Result
    {
        public int id { get; set; }
        public string title { get; set; }
    }
    public class Sp_GetAllEducationDegrees_Result
    {
        public int id { get; set; }
        public string title { get; set; }
    }
    /// <summary>
    /// Sp_GetFAQs_Result and Sp_GetFAQ_Result declare exactly the same eight members as this class.
    /// A value of one type must be copied member by member to become another.
    /// </summary>
    public class Sp_GetAllFAQs_Result
    {
        public string answer { get; set; }
        public int faqId { get; set; }
        public string question { get; set; }
        public Nullable<int> sectionId { get; set; }
        /// <summary>
        /// Nullable&lt;bool&gt; gives three states. An unset status is null, distinct from an
        /// explicit false.
        /// </summary>
        public Nullable<bool> status { get; set; }
        public string sectionTitle { get; set; }
        public string fullName { get; set; }
        public string userName { get; set; }
    }
    public class Sp_GetAllJobs_Result
    {
        public int id { get; set; }
        public string title { get; set; }
    }
    /// <summary>
    /// confirmed is a plain bool, so an instance created without assignment reports false. That
    /// cannot be told apart from an explicitly unconfirmed comment.
    /// </summary>
    public class Sp_GetAllPostCommentsById_Result
    {
        public bool confirmed { get; set; }
        public string comment { get; set; }
        public string commentDate { get; set; }
        public string userName { get; set; }
        public int commentId { get; set; }
        public int postId { get; set; }
    }
    /// <summary>
    /// Sp_GetDoctorQuestions_Result repeats this member list exactly, with no shared base type.
    /// </summary>
    public class Sp_GetAllQuestions_Result
    {
        public int id { get; set; }
        public int userId { get; set; }
        public int subjectId { get; set; }
        public string title { get; set; }
        public string text { get; set; }
        public string date { get; set; }
        public bool isConfirmed { get; set; }
        /// <summary>
        /// long allows amounts beyond int's 2,147,483,647 limit. A price of 3,000,000,000 fits here
        /// but would overflow an int.
        /// </summary>
        public long price { get; set; }
        /// <summary>
        /// The count members below are nullable and can be null. Summing them needs a null check or
        /// a default (for example visitCount ?? 0), otherwise lifted arithmetic yields null.
        /// </summary>
        public Nullable<int> visitCount { get; set; }
        public bool isAnonymous { get; set; }
        public int age { get; set; }
        public string imageUrl { get; set; }
        public Nullable<int> likeCount { get; set; }
        public Nullable<int> commentCount { get; set; }
        public Nullable<int> answerCount { get; set; }
        public Nullable<int> readAnswerCount { get; set; }
        public int consultantUserId { get; set; }
        public bool locked { get; set; }
        /// <summary>
        /// lockedUserId is a non-nullable int, so "no locking user" can only appear as some integer
        /// value such as the default 0.
        /// </summary>
        public int lockedUserId { get; set; }
    }
    /// <summary>
    /// cost and SpecialCost are separate longs. No relation between them is computed or enforced by
    /// this class.
    /// </summary>
    public class Sp_GetAllSubjects_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string icon { get; set; }
        public long cost { get; set; }
        public long SpecialCost { get; set; }
    }
    /// <summary>
    /// likeCount and reviewCount are nullable while the three flags are plain bools defaulting to
    /// false.
    /// </summary>
    public class Sp_GetAnswersByQuestionId_Result
    {
        public int id { get; set; }
        public int questionId { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorAvatar { get; set; }
        public string text { get; set; }
        public string date { get; set; }
        public bool isConfirmed { get; set; }
        public bool isRead { get; set; }
        public bool isApproved { get; set; }
        public Nullable<int> likeCount { get; set; }
        public Nullable<int> reviewCount { get; set; }
    }
    /// <summary>
    /// ClinicId differs in casing from the other camel-case members, and both it and hospitalId may
    /// be null.
    /// </summary>
    public class Sp_GetCategoryByHospitalId_Result
    {
        public int categoryId { get; set; }
        public string categoryTitle { get; set; }
        public string categoryDescription { get; set; }
        public string categoryIcon { get; set; }
        public Nullable<int> hospitalId { get; set; }
        public Nullable<int> categoryType { get; set; }
        public Nullable<int> ClinicId { get; set; }
    }
    public class Sp_GetCitiesByProvinceId_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public int provinceId { get; set; }
        public string provinceTitle { get; set; }
    }
    /// <summary>
    /// Shares id, clinicId, departmentId, typeId, body, date and imageUrl with the two other
    /// message classes below. The only common ground is the member names; there is no shared base
    /// type.
    /// </summary>
    public class Sp_GetClinicGroupMessages_Result
    {
        public int id { get; set; }
        public int clinicId { get; set; }
        public int departmentId { get; set; }
        public Nullable<int> typeId { get; set; }
        public string body { get; set; }
        public string date { get; set; }
        public string imageUrl { get; set; }
        /// <summary>
        /// groupIds and groupNames are single strings. Any splitting into separate groups has to
        /// happen in the caller.
        /// </summary>
        public string groupIds { get; set; }
        public string groupNames { get; set; }
        /// <summary>
        /// Nullable&lt;long&gt; lets a row number exceed int range and lets it be absent.
        /// </summary>
        public Nullable<long> rowNum { get; set; }
    }
    /// <summary>
    /// isSeen is a bool defaulting to false, and fromUserId may be null while toUserId is a
    /// required int.
    /// </summary>
    public class Sp_GetClinicLastMessages_Result
    {
        public int id { get; set; }
        public int clinicId { get; set; }
        public int departmentId { get; set; }
        public Nullable<int> typeId { get; set; }
        public string body { get; set; }
        public string date { get; set; }
        public string imageUrl { get; set; }
        public bool isSeen { get; set; }
        public int toUserId { get; set; }
        public Nullable<int> fromUserId { get; set; }
        public string senderFullName { get; set; }
        public Nullable<long> rowNum { get; set; }
    }
    /// <summary>
    /// Every count except clinicId is nullable, so a clinic with no figures can report null rather
    /// than zero for each count.
    /// </summary>
    public class Sp_GetClinicMessageStatistic_Result
    {
        public int clinicId { get; set; }
        public Nullable<int> publicMessageCount { get; set; }
        public Nullable<int> privateMessageCount { get; set; }
        public Nullable<int> chatMessageCount { get; set; }
        public Nullable<int> unReadChatCount { get; set; }
        public Nullable<int> waitingUserCount { get; set; }
    }
    public class Sp_GetClinicPublicMessages_Result
    {
        public int id { get; set; }
        public int clinicId { get; set; }
        public int departmentId { get; set; }
        public Nullable<int> typeId { get; set; }
        public string body { get; set; }
        public string date { get; set; }
        public string imageUrl { get; set; }
        public Nullable<long> rowNum { get; set; }
    }
    /// <summary>
    /// createDate and ExpireDate are strings, so comparing them with string ordering only matches
    /// date order if every value uses the same fixed-width year-first format.
    /// </summary>
    public class Sp_GetClinicRewards_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public string description { get; set; }
        public int scoreAmount { get; set; }
        /// <summary>
        /// discount is a long while scoreAmount is an int. Mixing them in arithmetic promotes the
        /// result to long.
        /// </summary>
        public long discount { get; set; }
        public string createDate { get; set; }
        public string ExpireDate { get; set; }
    }
    /// <summary>
    /// requiredAppointment is nullable but active is not. An unassigned instance therefore reads as
    /// inactive, with no appointment rule set.
    /// </summary>
    public class Sp_GetClinicServices_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public long cost { get; set; }
        public string description { get; set; }
        public string date { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public string imageUrl { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public Nullable<bool> requiredAppointment { get; set; }
        public bool active { get; set; }
        public Nullable<int> userId { get; set; }
    }
    public class Sp_GetColorsByColorGroup_Result
    {
        public int id { get; set; }
        public string title { get; set; }
    }
    /// <summary>
    /// Combines profile fields with per-viewer flags (favorite, blocked). Both flags default to
    /// false.
    /// </summary>
    public class Sp_GetConsultant_Result
    {
        public int id { get; set; }
        public Nullable<int> userId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string avatar { get; set; }
        public int specialityId { get; set; }
        public string speciality { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevel { get; set; }
        public string aboutMe { get; set; }
        public string workHours { get; set; }
        /// <summary>
        /// dialectList, subjectList and subjectIdList are plain strings. This class does not check
        /// that subjectIdList and subjectList line up entry for entry.
        /// </summary>
        public string dialectList { get; set; }
        public Nullable<int> reviewCount { get; set; }
        /// <summary>
        /// ratingAverage is a nullable double, so a consultant without ratings can report null
        /// instead of 0.0.
        /// </summary>
        public Nullable<double> ratingAverage { get; set; }
        public string subjectList { get; set; }
        public string subjectIdList { get; set; }
        public bool facultyMember { get; set; }
        public bool professor { get; set; }
        public Nullable<long> consultationCost { get; set; }
        public bool favorite { get; set; }
        public bool blocked { get; set; }
    }
    /// <summary>
    /// Sp_GetFloorHelpByHospitalId_Result carries the same first seven post members. This class
    /// adds categoryId, ClinicId, Priority and UserId.
    /// </summary>
    public class Sp_GetContactUsByHospitalId_Result
    {
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public string postUrl { get; set; }
        /// <summary>
        /// postCreatedDate is a non-nullable DateTime, so an unset instance holds DateTime.MinValue
        /// (year 1) rather than null.
        /// </summary>
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
        public int categoryId { get; set; }
        public int ClinicId { get; set; }
        public Nullable<int> Priority { get; set; }
        public Nullable<int> UserId { get; set; }
    }
    public class Sp_GetCountries_Result
    {
        public int id { get; set; }
        public string title { get; set; }
    }
    /// <summary>
    /// Extends the member set of Sp_GetDepartmentComments_Result with UserFullName, NationalCode
    /// and DepartmentTitle by repeating the declarations, not by inheritance.
    /// </summary>
    public class Sp_GetDepartmentCommentsByHospitalId_Result
    {
        public int Id { get; set; }
        public string Comment { get; set; }
        public Nullable<int> Star { get; set; }
        public string CreateDate { get; set; }
        public Nullable<int> UserId { get; set; }
        public Nullable<int> DepartmentId { get; set; }
        public Nullable<bool> IsRead { get; set; }
        public string UserFullName { get; set; }
        public string NationalCode { get; set; }
        public string DepartmentTitle { get; set; }
    }
    /// <summary>
    /// Star and IsRead are nullable, so an unread or unrated comment may carry null rather than 0
    /// or false.
    /// </summary>
    public class Sp_GetDepartmentComments_Result
    {
        public int Id { get; set; }
        public string Comment { get; set; }
        public Nullable<int> Star { get; set; }
        public string CreateDate { get; set; }
        public Nullable<int> UserId { get; set; }
        public Nullable<int> DepartmentId { get; set; }
        public Nullable<bool> IsRead { get; set; }
    }
    /// <summary>
    /// CommentCount, StarTotal and Rating are stored independently. Nothing here derives Rating
    /// from the other two.
    /// </summary>
    public class Sp_GetDepartmentRatings_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public Nullable<int> CommentCount { get; set; }
        public Nullable<int> StarTotal { get; set; }
        public Nullable<int> Rating { get; set; }
    }
    /// <summary>
    /// Sp_GetHospitalDiagnosesByIcdCode_Result declares the same four members.
    /// </summary>
    public class Sp_GetDiagnosisByHospitalId_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public string ICDCode { get; set; }
        public Nullable<int> HospitalId { get; set; }
    }
    /// <summary>
    /// A single meal line within a pattern. quantity is optional, while calories is a required
    /// double defaulting to 0.0.
    /// </summary>
    public class Sp_GetDietMeals_Result
    {
        public int id { get; set; }
        public int patternId { get; set; }
        public string foodText { get; set; }
        public Nullable<double> quantity { get; set; }
        public string unit { get; set; }
        public double calories { get; set; }
        /// <summary>
        /// byte limits dayNumber to 0 through 255. Assigning an int such as 300 needs an explicit
        /// cast, which truncates to 44 in an unchecked context.
        /// </summary>
        public byte dayNumber { get; set; }
        public int mealTypeId { get; set; }
        public string mealTypeTitle { get; set; }
        public string note { get; set; }
    }
    /// <summary>
    /// Secondary speciality fields are nullable or string, so a doctor with one speciality can
    /// leave them null. The primary speciality ids are required ints.
    /// </summary>
    public class Sp_GetDoctorInfoById_Result
    {
        public int doctorId { get; set; }
        /// <summary>
        /// gender is a plain bool, so only two values can be held, and an unset instance reads
        /// false.
        /// </summary>
        public bool gender { get; set; }
        public int prefixId { get; set; }
        public string prefixTitle { get; set; }
        public string doctorName { get; set; }
        public string doctorLastName { get; set; }
        public string doctorateNumber { get; set; }
        public string doctorDescription { get; set; }
        public int cityId { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        public Nullable<int> secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public Nullable<int> secondSpecialtyLevelId { get; set; }
        public string secondSpecialtyLevelTitle { get; set; }
        public string specialtyArea { get; set; }
        public string officeAddress { get; set; }
        public string officePhones { get; set; }
        public string officeWorkHours { get; set; }
        public string doctorImage { get; set; }
        public Nullable<int> hospitalId { get; set; }
        /// <summary>
        /// sectionIdList is a single string, parsed, if at all, outside this class.
        /// </summary>
        public string sectionIdList { get; set; }
    }
    public class Sp_GetDoctorQuestions_Result
    {
        public int id { get; set; }
        public int userId { get; set; }
        public int subjectId { get; set; }
        public string title { get; set; }
        public string text { get; set; }
        public string date { get; set; }
        public bool isConfirmed { get; set; }
        public long price { get; set; }
        public Nullable<int> visitCount { get; set; }
        public bool isAnonymous { get; set; }
        public int age { get; set; }
        public string imageUrl { get; set; }
        public Nullable<int> likeCount { get; set; }
        public Nullable<int> commentCount { get; set; }
        public Nullable<int> answerCount { get; set; }
        public Nullable<int> readAnswerCount { get; set; }
        public int consultantUserId { get; set; }
        public bool locked { get; set; }
        public int lockedUserId { get; set; }
    }
    /// <summary>
    /// Holds both English-calendar dates as DateTime? and a Fa date as a string, together with a
    /// separate TimeSpan for the creation time.
    /// </summary>
    public class Sp_GetEfileSubjectByDoctorId_Result
    {
        public int Id { get; set; }
        public string subjectDate { get; set; }
        public Nullable<System.DateTime> subjectDateEn { get; set; }
        public int subjectTypeId { get; set; }
        public string subjectTitle { get; set; }
        public Nullable<int> userId { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string PhoneNumber { get; set; }
        public string NationalCode { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<int> HospitalId { get; set; }
        public Nullable<int> DiagnosisId { get; set; }
        public Nullable<System.DateTime> CreateDateEn { get; set; }
        /// <summary>
        /// CreateTime is a nullable TimeSpan kept apart from CreateDateEn. A full timestamp is
        /// CreateDateEn.Value.Date + CreateTime.Value when both have values.
        /// </summary>
        public Nullable<System.TimeSpan> CreateTime { get; set; }
        public string CreateDateFa { get; set; }
        public Nullable<int> AdmissionId { get; set; }
        public string BirthDate { get; set; }
        public Nullable<bool> Gender { get; set; }
        public string Province { get; set; }
        public string City { get; set; }
        public string BloodType { get; set; }
        public string FileUrl { get; set; }
        public Nullable<int> IntroducedHospId { get; set; }
        public string ImageUrl { get; set; }
    }
    /// <summary>
    /// drugCount is nullable while doctorId, hospitalId and subjectId are required ints that
    /// default to 0.
    /// </summary>
    public class Sp_GetEFileSubjectDrugs_Result
    {
        public string Name { get; set; }
        public Nullable<int> drugCount { get; set; }
        public string doctorFullName { get; set; }
        public int doctorId { get; set; }
        public int hospitalId { get; set; }
        public string subjectDate { get; set; }
        public int subjectId { get; set; }
    }
    /// <summary>
    /// One exam result row tied to a subject and an optional doctor, with an optional row number
    /// rn.
    /// </summary>
    public class Sp_GetEFileSubjectExamResult_Result
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// Value and ReferenceValue are strings, so checking a result against its reference
        /// requires parsing by the caller. No numeric form is held here.
        /// </summary>
        public string Value { get; set; }
        public string Unit { get; set; }
        public string ReferenceValue { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public string Description { get; set; }
        public string doctorFullName { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string subjectDate { get; set; }
        public int subjectId { get; set; }
        public Nullable<long> rn { get; set; }
    }
    public class Sp_GetFAQs_Result
    {
        public string answer { get; set; }
        public int faqId { get; set; }
        public string question { get; set; }
        public Nullable<int> sectionId { get; set; }
        public Nullable<bool> status { get; set; }
        public string sectionTitle { get; set; }
        public string fullName { get; set; }
        public string userName { get; set; }
    }
    public class Sp_GetFAQ_Result
    {
        public string answer { get; set; }
        public int faqId { get; set; }
        public string question { get; set; }
        public Nullable<int> sectionId { get; set; }
        public Nullable<bool> status { get; set; }
        public string sectionTitle { get; set; }
        public string fullName { get; set; }
        public string userName { get; set; }
    }
    /// <summary>
    /// Post fields only, without the category, clinic and priority members present in the
    /// contact-us class.
    /// </summary>
    public class Sp_GetFloorHelpByHospitalId_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
    }
    /// <summary>
    /// value is a bool here, whereas the matching member of Sp_GetFormQueryUserAnswers_Result is a
    /// byte.
    /// </summary>
    public class Sp_GetFormAdditionalQueryUserAnswers_Result
    {
        public int id { get; set; }
        public int userAnswerId { get; set; }
        public int queryId { get; set; }
        /// <summary>
        /// row is a nullable short, limited to -32,768 through 32,767 when present.
        /// </summary>
        public Nullable<short> row { get; set; }
        public string question { get; set; }
        public bool value { get; set; }
    }
    /// <summary>
    /// One count member per score from one to five plus a total, each nullable and independently
    /// settable. The class does not check that scoreTotalCount equals the sum of the five.
    /// </summary>
    public class Sp_GetFormAnswerValueCount_Result
    {
        public int id { get; set; }
        public int questionId { get; set; }
        public short row { get; set; }
        public string question { get; set; }
        public Nullable<int> scoreFiveCount { get; set; }
        public Nullable<int> scoreFourCount { get; set; }
        public Nullable<int> scoreThreeCount { get; set; }
        public Nullable<int> scoreTwoCount { get; set; }
        public Nullable<int> scoreOneCount { get; set; }
        public Nullable<int> scoreTotalCount { get; set; }
    }
    /// <summary>
    /// value is a byte (0 to 255), so an answer score fits without widening. An unset instance
    /// holds 0.
    /// </summary>
    public class Sp_GetFormQueryUserAnswers_Result
    {
        public int id { get; set; }
        public int userAnswerId { get; set; }
        public int queryId { get; set; }
        public Nullable<short> row { get; set; }
        public string question { get; set; }
        public byte value { get; set; }
    }
    /// <summary>
    /// userAnswerCount and userAnswerScore are required ints, so a question with no answers reads 0
    /// for both unless set otherwise.
    /// </summary>
    public class Sp_GetFormQuestionStats_Result
    {
        public int id { get; set; }
        public int aId { get; set; }
        public int formId { get; set; }
        public int clinicId { get; set; }
        public string question { get; set; }
        public short row { get; set; }
        public int userAnswerCount { get; set; }
        public int userAnswerScore { get; set; }
    }
    /// <summary>
    /// formId is nullable while row is a required short, so a question may exist without a form but
    /// always has an ordering value.
    /// </summary>
    public class Sp_GetFormQuestions_Result
    {
        public int id { get; set; }
        public Nullable<int> formId { get; set; }
        public string question { get; set; }
        public short row { get; set; }
        public string date { get; set; }
        public int userId { get; set; }
    }
    /// <summary>
    /// Differs from Sp_GetFormUserAnswer_Result: this class has nationalCode but lacks gradeTitle,
    /// jobTitle and insuranceTitle.
    /// </summary>
    public class Sp_GetFormUserAnswers_Result
    {
        public int id { get; set; }
        public int formId { get; set; }
        public string formTitle { get; set; }
        public string date { get; set; }
        public string comment { get; set; }
        /// <summary>
        /// reasonId and personTypeId are shorts alongside their title strings. Nothing keeps an id
        /// and its title consistent.
        /// </summary>
        public short reasonId { get; set; }
        public string reasonTitle { get; set; }
        public short personTypeId { get; set; }
        public string person { get; set; }
        public int userId { get; set; }
        public string userFullName { get; set; }
        public string nationalCode { get; set; }
        public Nullable<int> age { get; set; }
        public Nullable<bool> gender { get; set; }
        public Nullable<int> gradeId { get; set; }
        public Nullable<int> jobId { get; set; }
        public Nullable<int> insuranceId { get; set; }
        public Nullable<int> TotalScore { get; set; }
        public Nullable<int> UserAnswerScore { get; set; }
    }
    /// <summary>
    /// Adds title strings for grade, job and insurance next to their nullable ids. A title may be
    /// set while its id is null, or the reverse.
    /// </summary>
    public class Sp_GetFormUserAnswer_Result
    {
        public int id { get; set; }
        public int formId { get; set; }
        public string formTitle { get; set; }
        public string date { get; set; }
        public string comment { get; set; }
        public short reasonId { get; set; }
        public string reasonTitle { get; set; }
        public short personTypeId { get; set; }
        public string person { get; set; }
        public int userId { get; set; }
        public string userFullName { get; set; }
        public Nullable<int> age { get; set; }
        public Nullable<bool> gender { get; set; }
        public Nullable<int> gradeId { get; set; }
        public string gradeTitle { get; set; }
        public Nullable<int> jobId { get; set; }
        public string jobTitle { get; set; }
        public Nullable<int> insuranceId { get; set; }
        public string insuranceTitle { get; set; }
        public Nullable<int> TotalScore { get; set; }
        public Nullable<int> UserAnswerScore { get; set; }
    }
    /// <summary>
    /// DefualtImage keeps its spelling as declared. Renaming it would break any code that refers to
    /// the property by that name.
    /// </summary>
    public class Sp_GetGallery_Result
    {
        public int Id { get; set; }
        public string Name { get; set; }
        public Nullable<bool> IsActive { get; set; }
        /// <summary>
        /// CreateDate is nullable here, unlike the non-nullable post dates above.
        /// </summary>
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string DefualtImage { get; set; }
    }
    /// <summary>
    /// All account fields are kept as independent strings or nullable values. confirmed being
    /// nullable gives a third, unset state besides true and false.
    /// </summary>
    public class Sp_GetHospitalAdmin_Result
    {
        public int userId { get; set; }
        public string userName { get; set; }
        public string hashedPassword { get; set; }
        public Nullable<bool> confirmed { get; set; }
        public string registerDate { get; set; }
        public string lastLogin { get; set; }
        public string Email { get; set; }
        public string NationalCode { get; set; }
        public string ConfirmCode { get; set; }
        public Nullable<System.DateTime> ConfirmCreateDate { get; set; }
        public string bk_username { get; set; }
    }
    /// <summary>
    /// Same four members as Sp_GetDiagnosisByHospitalId_Result, declared separately. Converting
    /// between the two requires copying each property.
    /// </summary>
    public class Sp_GetHospitalDiagnosesByIcdCode_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public string ICDCode { get; set; }
        public Nullable<int> HospitalId { get; set; }
    }
}
