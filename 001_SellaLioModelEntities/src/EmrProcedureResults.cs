/*
 * Declares plain result-row types, one class per record shape, each holding only public
 * auto-implemented get/set properties with no constructors, validation or methods. Callers create
 * an instance, set whichever properties they have and read them back. No class references another,
 * so they share no state and need no call order. Value-type members declared as Nullable<T> can
 * hold null, while plain int and bool members default to 0 or false when never set. Several
 * classes repeat the same property set under different names, and each remains a separate type
 * that cannot be assigned to another.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity;
    using System.Data.Entity.Core.Objects;
    
    /// <summary>
    /// DoctorId is a non-nullable int, so a new instance reports 0 rather than null, while ClinicId
    /// stays null until assigned; the four user name and password strings are independent and
    /// default to null.
    /// </summary>
    public class Sp_Emr_GetDoctorInsurance_Result
    {
        public int DoctorId { get; set; }
        public string ETaminUserName { get; set; }
        public string ETaminPassword { get; set; }
        public string ESalamatUserName { get; set; }
        public string ESalamatPassword { get; set; }
        public Nullable<int> ClinicId { get; set; }
    }
    
    /// <summary>
    /// The key is spelled id here while most classes use Id; reflection lookups such as
    /// Type.GetProperty are case-sensitive by default, so asking this type for Id finds nothing.
    /// </summary>
    public class SP_EMR_GetDrugHistory_Result
    {
        public int id { get; set; }
        public string Medication { get; set; }
        public string Usage { get; set; }
    }
    
    /// <summary>
    /// Has exactly the same property names and types as
    /// SP_EMR_GetSepasCodeFave_DrugTreatment_Result, yet the two are unrelated classes, so moving
    /// data between them takes explicit property-by-property assignment.
    /// </summary>
    public class SP_EMR_GetDrugTreatment_Result
    {
        public int Id { get; set; }
        public string Description { get; set; }
        public Nullable<double> Dosage { get; set; }
        public Nullable<double> DosageTotal { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<double> LongTerm { get; set; }
        /// <summary>
        /// TotalNumber and TotalNumber1 are independent nullable ints; nothing here keeps them
        /// equal or derives one from the other.
        /// </summary>
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<int> TotalNumber1 { get; set; }
        public string DrugName { get; set; }
        public string Frequnecy { get; set; }
        public string UseEndDateFa { get; set; }
        public string UseStartDateFa { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public string Route { get; set; }
        public string Shape { get; set; }
        /// <summary>
        /// UseEndDatetime and UseStartDatetime are strings, not DateTime, so ordering by them
        /// compares text, and ordinal comparison puts "10" before "9".
        /// </summary>
        public string UseEndDatetime { get; set; }
        public string UseStartDatetime { get; set; }
    }
    
    public class SP_EMR_GetemrDentistry_Result
    {
        public string Note { get; set; }
        public int Id { get; set; }
        public string ExpiryDateFa { get; set; }
    }
    
    /// <summary>
    /// DateEn and ExpireDateEn are nullable DateTime values while DateFa and ExpireDateFa are
    /// separate strings; setting one member of a pair leaves the other unchanged, so code that
    /// edits a date must set both.
    /// </summary>
    public class SP_EMR_GetemrMedicationPrescriptions_Result
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
        public Nullable<System.DateTime> ExpireDateEn { get; set; }
        public string ExpireDateFa { get; set; }
        /// <summary>
        /// Repeats is a Nullable&lt;byte&gt; holding 0 to 255 or null;
        /// SP_EMR_GetServicePrescription_Result declares Repeats as Nullable&lt;int&gt;, so copying
        /// from it needs a cast, and an unchecked cast of 300 wraps to 44.
        /// </summary>
        public Nullable<byte> Repeats { get; set; }
        public string Description { get; set; }
    }
    
    /// <summary>
    /// IsCauseOfDeath has three states; a test written as IsCauseOfDeath == true treats null like
    /// false, while reading .Value on null throws InvalidOperationException.
    /// </summary>
    public class SP_EMR_GetFamilyHistory_Result
    {
        public int id { get; set; }
        public Nullable<bool> IsCauseOfDeath { get; set; }
        public string Description { get; set; }
        public string Condition { get; set; }
        public string RelatedPerson { get; set; }
    }
    
    public class SP_EMR_GetFollowupPlan_Result
    {
        public int Id { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// NextEncounter is a nullable double and NextEncounterDateFa a separate string; nothing
        /// here computes one from the other.
        /// </summary>
        public Nullable<double> NextEncounter { get; set; }
        public string NextEncounterDateFa { get; set; }
        public Nullable<int> NextEncounterType { get; set; }
        public Nullable<int> Type { get; set; }
    }
    
    public class SP_EMR_GetFoodType_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
    }
    
    /// <summary>
    /// Each measurement is a nullable double, so null marks an absent value distinct from 0. Lifted
    /// arithmetic such as Weight / (Height * Height) yields null when either operand is null
    /// instead of throwing, and a Height of 0 with a positive Weight yields positive infinity.
    /// </summary>
    public class SP_EMR_GetHeightWeightHipWaist_Result
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> Height { get; set; }
        public Nullable<double> Weight { get; set; }
        public Nullable<double> HipCircumference { get; set; }
        public Nullable<double> WaistCircumference { get; set; }
    }
    
    /// <summary>
    /// Type and sendBime are non-nullable ints, so a new instance reports 0 for both and an unset
    /// value cannot be told from an explicit 0.
    /// </summary>
    public class SP_EMR_GetHistoryPrescription_Result
    {
        public string AdmissionDateFa { get; set; }
        public string Name { get; set; }
        public int Id { get; set; }
        public int Type { get; set; }
        public int sendBime { get; set; }
    }
    
    /// <summary>
    /// ApiIp and ServIP are plain strings with no format checks, so parsing them, for example with
    /// IPAddress.TryParse, is left to callers; TestMode and creatorType are nullable and stay null
    /// until set.
    /// </summary>
    public class Sp_Emr_GetHospitalConfigByUserId_Result
    {
        public int HospitalId { get; set; }
        public Nullable<bool> TestMode { get; set; }
        public string ApiIp { get; set; }
        public Nullable<byte> creatorType { get; set; }
        public string siamId { get; set; }
        public string username { get; set; }
        public string password { get; set; }
        public string terminalId { get; set; }
        public string ServIP { get; set; }
        public string UserAgent { get; set; }
    }
    
    /// <summary>
    /// Service and srvTypeDes are text held beside the numeric Service_CodeId; nothing here ties
    /// them together, so changing the id leaves the text unchanged.
    /// </summary>
    public class SP_EMR_GetImagingPrescriptionRow_Result
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        public Nullable<int> Service_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> ServiceDetail_CodeId { get; set; }
        public Nullable<int> BodySite_CodeId { get; set; }
        public Nullable<int> Laterality_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public Nullable<int> Count { get; set; }
        public string CheckCode { get; set; }
        /// <summary>
        /// isDelete is a nullable bool; a filter written as isDelete != true keeps rows whose value
        /// is null as well as false.
        /// </summary>
        public Nullable<bool> isDelete { get; set; }
        public string Service { get; set; }
        public string srvTypeDes { get; set; }
    }
    
    /// <summary>
    /// IssueDateEn and ExpiryDateEn are nullable DateTime values paired with separate strings;
    /// nothing here checks that expiry follows issue or that each pair agrees.
    /// </summary>
    public class SP_EMR_GetImagingPrescription_Result
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
        public Nullable<System.DateTime> IssueDateEn { get; set; }
        public string IssueDateFa { get; set; }
        public string Note { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<int> Priority_CodeId { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    }
    
    /// <summary>
    /// userId is a non-nullable int here, while SP_EMR_GetKids_Result declares userId as
    /// Nullable&lt;int&gt;; copying from there needs .Value, which throws on null, or
    /// GetValueOrDefault(), which turns null into 0.
    /// </summary>
    public class SP_EMR_GetKidsInfo_Result
    {
        public int userId { get; set; }
        /// <summary>
        /// BW_Birth and HC_Birth are nullable doubles, but L_Birth, GA and DE are strings, so no
        /// numeric range is checked for them.
        /// </summary>
        public Nullable<double> BW_Birth { get; set; }
        public string L_Birth { get; set; }
        public Nullable<double> HC_Birth { get; set; }
        public string GA { get; set; }
        public string DE { get; set; }
    }
    
    public class SP_EMR_GetKids_Result
    {
        public int id { get; set; }
        public Nullable<System.DateTime> createDate { get; set; }
        public string createDateFA { get; set; }
        /// <summary>
        /// Age is stored on its own as a nullable int; nothing here computes it from createDate.
        /// </summary>
        public Nullable<int> Age { get; set; }
        public Nullable<double> BW { get; set; }
        public Nullable<double> HC { get; set; }
        public string L_H { get; set; }
        public string Imp { get; set; }
        public string treatment { get; set; }
        public Nullable<int> userId { get; set; }
    }
    
    /// <summary>
    /// Dosage here is Nullable&lt;float&gt; while the drug treatment results use
    /// Nullable&lt;double&gt;; widening float to double keeps the float rounding, so 0.1f becomes
    /// about 0.100000001490116.
    /// </summary>
    public class SP_EMR_GetMedicationPrescriptionRow_Result
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        /// <summary>
        /// Product_CodeId and ReplacedProduct_CodeId are independent nullable ints; the Product
        /// string is not derived from either.
        /// </summary>
        public Nullable<int> Product_CodeId { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Frequency_CodeId { get; set; }
        public Nullable<float> Dosage { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public string Description { get; set; }
        public string DrugNameDescription { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<int> ReplacedProduct_CodeId { get; set; }
        public Nullable<int> AsNeeded_CodeId { get; set; }
        public Nullable<int> Reason_CodeId { get; set; }
        public Nullable<int> Site_CodeId { get; set; }
        public Nullable<int> Subsituation_CodeId { get; set; }
        public Nullable<int> Priority_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public string CheckCode { get; set; }
        /// <summary>
        /// isDelete and IsParaClinic are both nullable bools, so each distinguishes null from
        /// false.
        /// </summary>
        public Nullable<bool> isDelete { get; set; }
        public Nullable<bool> IsParaClinic { get; set; }
        public string Product { get; set; }
    }
    
    /// <summary>
    /// The counts are independent nullable ints; nothing here enforces any relation among them, and
    /// null stays distinct from a recorded 0.
    /// </summary>
    public class SP_EMR_GetObstetricHistory_Result
    {
        public int Id { get; set; }
        public Nullable<int> Abortion { get; set; }
        public Nullable<int> DeathChild { get; set; }
        public Nullable<int> LiveChild { get; set; }
        public Nullable<int> Para { get; set; }
        public Nullable<int> Gravid { get; set; }
    }
    
    /// <summary>
    /// SetAge and SetDuration are nullable doubles while Date is a plain string, so none of them is
    /// checked against the others.
    /// </summary>
    public class SP_EMR_GetPastMedicalHistory_Result
    {
        public string Description { get; set; }
        public string Condition { get; set; }
        public int Id { get; set; }
        public Nullable<double> SetAge { get; set; }
        public string Date { get; set; }
        public Nullable<double> SetDuration { get; set; }
    }
    
    /// <summary>
    /// DateEn here is a string, unlike the Nullable&lt;DateTime&gt; DateEn of
    /// SP_EMR_GetemrMedicationPrescriptions_Result, so values move between the two only through
    /// parsing, for example DateTime.TryParse.
    /// </summary>
    public class SP_EMR_GetPrescriptionFile_Result
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public string DateEn { get; set; }
        public string DateFa { get; set; }
        /// <summary>
        /// FileUrl is an unchecked string; converting it with Uri.TryCreate before use avoids
        /// exceptions on malformed text.
        /// </summary>
        public string FileUrl { get; set; }
        public string Description { get; set; }
    }
    
    public class SP_EMR_GetProfileDoctor_Result
    {
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string ImageUrl { get; set; }
    }
    
    /// <summary>
    /// Lname and lastName are separate strings and nothing derives one from the other.
    /// MobileConfirmed is a plain bool defaulting to false, while userGender is nullable and can
    /// stay null.
    /// </summary>
    public class SP_EMR_GetProfileFull_Result
    {
        public string Lname { get; set; }
        public string NationalCode { get; set; }
        public int profileId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public int userId { get; set; }
        public string userImage { get; set; }
        public string userCity { get; set; }
        public string userProvince { get; set; }
        public Nullable<bool> userGender { get; set; }
        public string birthDay { get; set; }
        public string BloodType { get; set; }
        public bool MobileConfirmed { get; set; }
        public Nullable<int> CityId { get; set; }
        public string Location { get; set; }
        public int TypeId { get; set; }
        public string FatherName { get; set; }
        public string Address { get; set; }
    }
    
    /// <summary>
    /// Every member except userId is a string defaulting to null, including date-like members such
    /// as birthDay, ExpireDateIn and AdDate; Title and Title1 are independent.
    /// </summary>
    public class SP_EMR_GetProfile_Result
    {
        public int userId { get; set; }
        public string birthDay { get; set; }
        public string NationalCode { get; set; }
        public string userImage { get; set; }
        public string Lname { get; set; }
        public string ExpireDateIn { get; set; }
        public string AdmissionType { get; set; }
        public string FAdmitting { get; set; }
        public string FdAttending { get; set; }
        public string FdReferring { get; set; }
        public string InsuredNumber { get; set; }
        public string AdDate { get; set; }
        public string City { get; set; }
        public string Province { get; set; }
        public string Title { get; set; }
        public string Title1 { get; set; }
    }
    
    /// <summary>
    /// IsPulsePresent and PulseRate are not linked, so an instance can carry IsPulsePresent false
    /// together with a PulseRate value.
    /// </summary>
    public class SP_EMR_GetPulse_Result
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<int> Character_CodeId { get; set; }
        public string ClinicalDescription { get; set; }
        public Nullable<bool> IsPulsePresent { get; set; }
        public Nullable<int> LocationOfMeasurment_CodeId { get; set; }
        public Nullable<int> Method_CodeId { get; set; }
        public Nullable<int> Position_CodeId { get; set; }
        public Nullable<double> PulseRate { get; set; }
        public Nullable<int> Regularity_CodeId { get; set; }
        public Nullable<int> Volume_CodeId { get; set; }
    }
    
    /// <summary>
    /// AnswerBool and Answer_CodeId are both nullable, so either, both or neither may be set;
    /// callers must pick which one to read.
    /// </summary>
    public class SP_EMR_GetQuestion_Result
    {
        public string Code { get; set; }
        public string Name { get; set; }
        public int Id { get; set; }
        public Nullable<bool> AnswerBool { get; set; }
        public Nullable<int> Answer_CodeId { get; set; }
        public string QuestionDesc { get; set; }
    }
    
    /// <summary>
    /// Every member is a string, so an unset instance reads null throughout rather than empty text.
    /// </summary>
    public class SP_EMR_GetReferralInfo_Result
    {
        public string DLname { get; set; }
        public string ReferredType { get; set; }
        public string DateFa { get; set; }
        public string Description { get; set; }
        public string hospitalName { get; set; }
        public string ReferredReason { get; set; }
    }
    
    /// <summary>
    /// Sort is a nullable int; LINQ OrderBy on it puts null entries first, because the default
    /// comparer for int? treats null as smaller than any value.
    /// </summary>
    public class SP_EMR_GetRoleTab_Result
    {
        public string Name { get; set; }
        public Nullable<int> Sort { get; set; }
        public string TabNamePer { get; set; }
    }
    
    /// <summary>
    /// Has the same two members as SP_EMR_GetSepasCodeFaverateWithType_Result, but the types are
    /// distinct and not interchangeable.
    /// </summary>
    public class SP_EMR_GetSepasCodeFaverateType_Result
    {
        public int Id { get; set; }
        public string Name { get; set; }
    }
    
    public class SP_EMR_GetSepasCodeFaverateWithType_Result
    {
        public int Id { get; set; }
        public string Name { get; set; }
    }
    
    /// <summary>
    /// Start and end dates appear both as nullable DateTime and as strings; the two members of each
    /// pair are set independently.
    /// </summary>
    public class SP_EMR_GetSepasCodeFaverate_DrugTreatment_Result
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public string Description { get; set; }
        public Nullable<double> Dosage { get; set; }
        public Nullable<double> DosageTotal { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<int> DrugName_CodeId { get; set; }
        public Nullable<int> Frequnecy_CodeId { get; set; }
        public Nullable<double> LongTerm { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<System.DateTime> UseStartDateEn { get; set; }
        public string UseStartDateFa { get; set; }
        public Nullable<System.DateTime> UseEndDateEn { get; set; }
        public string UseEndDateFa { get; set; }
    }
    
    /// <summary>
    /// Type is a nullable int and TypeName a separate string, so nothing keeps the name in step
    /// with the number.
    /// </summary>
    public class SP_EMR_GetSepasCodeFaverate_Result
    {
        public int id { get; set; }
        public string Title { get; set; }
        public string TypeName { get; set; }
        public Nullable<int> Type { get; set; }
    }
    
    /// <summary>
    /// Matches SP_EMR_GetDrugTreatment_Result member for member, so the string date and total rules
    /// described there hold here as well.
    /// </summary>
    public class SP_EMR_GetSepasCodeFave_DrugTreatment_Result
    {
        public int Id { get; set; }
        public string Description { get; set; }
        public Nullable<double> Dosage { get; set; }
        public Nullable<double> DosageTotal { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<double> LongTerm { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<int> TotalNumber1 { get; set; }
        public string DrugName { get; set; }
        public string Frequnecy { get; set; }
        public string UseEndDateFa { get; set; }
        public string UseStartDateFa { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public string Route { get; set; }
        public string Shape { get; set; }
        public string UseEndDatetime { get; set; }
        public string UseStartDatetime { get; set; }
    }
    
    /// <summary>
    /// illness and plan are lower-case names; case-sensitive lookups by Illness or Plan do not find
    /// them.
    /// </summary>
    public class SP_EMR_GetSepasCodeFave_Physiotherapy_Result
    {
        public int Id { get; set; }
        public string Note { get; set; }
        public Nullable<int> Count { get; set; }
        public string Service { get; set; }
        public string illness { get; set; }
        public string plan { get; set; }
    }
    
    /// <summary>
    /// Sepas_CodeId and the Service text are independent, as are SepasCodeFaverateId and Count.
    /// </summary>
    public class SP_EMR_GetSepasCodeFave_Request_Result
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Sepas_CodeId { get; set; }
        public Nullable<int> Count { get; set; }
        public string Service { get; set; }
    }
    
    /// <summary>
    /// isDeleted is a nullable bool, so null is distinct from false, and Priority is a nullable int
    /// that sorts before any value when null.
    /// </summary>
    public class SP_EMR_GetSepasCodeWithType_Result
    {
        public int Id { get; set; }
        public string Value { get; set; }
        public string Code { get; set; }
        public string TerminologyID { get; set; }
        public string Type { get; set; }
        public Nullable<int> Priority { get; set; }
        public string srvType { get; set; }
        public string parGrpCode { get; set; }
        public Nullable<bool> isDeleted { get; set; }
        public string srvBimSw { get; set; }
        public string wsSrvCode { get; set; }
        public string otherValue { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public string search { get; set; }
    }
    
    /// <summary>
    /// Has the same members as SP_EMR_GetSepasCode_Physiotherapy_Page_Result, while
    /// SP_EMR_GetSepasCode_Page_Result adds IsMaster; fId is a non-nullable int defaulting to 0,
    /// while SearchType can be null.
    /// </summary>
    public class SP_EMR_GetSepasCode_Dentistry_Page_Result
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Type { get; set; }
        public string Value { get; set; }
        public string wsSrvCode { get; set; }
        public string ObjItemId { get; set; }
        public string srvBimSw { get; set; }
        public int fId { get; set; }
        public Nullable<int> SearchType { get; set; }
        public string srvTypeDes { get; set; }
        public string srvType { get; set; }
    }
    
    /// <summary>
    /// IsMaster is a nullable bool, so a filter written as IsMaster == true excludes both false and
    /// null rows.
    /// </summary>
    public class SP_EMR_GetSepasCode_Page_Result
    {
        public int Id { get; set; }
        public Nullable<bool> IsMaster { get; set; }
        public string wsSrvCode { get; set; }
        public string Code { get; set; }
        public string Type { get; set; }
        public string Value { get; set; }
        public string srvBimSw { get; set; }
        public int fId { get; set; }
        public Nullable<int> SearchType { get; set; }
        public string ObjItemId { get; set; }
        public string srvTypeDes { get; set; }
        public string srvType { get; set; }
    }
    
    public class SP_EMR_GetSepasCode_Physiotherapy_Page_Result
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Type { get; set; }
        public string Value { get; set; }
        public string wsSrvCode { get; set; }
        public string ObjItemId { get; set; }
        public string srvBimSw { get; set; }
        public int fId { get; set; }
        public Nullable<int> SearchType { get; set; }
        public string srvTypeDes { get; set; }
        public string srvType { get; set; }
    }
    
    /// <summary>
    /// All three members are non-nullable ints, so an unset instance reads 0 for each and a zero
    /// Symbol_CodeId cannot be told from an absent one.
    /// </summary>
    public class SP_EMR_GetSepasOrdinal_Result
    {
        public int Id { get; set; }
        public int Value { get; set; }
        public int Symbol_CodeId { get; set; }
    }
    
    /// <summary>
    /// DoNotPerform is a nullable bool; testing it with == true treats null as perform, since null
    /// is not true.
    /// </summary>
    public class SP_EMR_GetServicePrescriptionRow_Result
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        public Nullable<bool> DoNotPerform { get; set; }
        public Nullable<int> Service_CodeId { get; set; }
        public Nullable<int> Method_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> AsNeeded_CodeId { get; set; }
        public Nullable<int> Reason_CodeId { get; set; }
        public Nullable<int> BodySite_CodeId { get; set; }
        public Nullable<int> Laterality_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public Nullable<int> Count { get; set; }
        public string CheckCode { get; set; }
        public Nullable<bool> isDelete { get; set; }
        public string Service { get; set; }
    }
    
    /// <summary>
    /// Repeats here is Nullable&lt;int&gt;, wider than the Nullable&lt;byte&gt; Repeats of the
    /// medication prescription result, so copying into that one needs a cast.
    /// </summary>
    public class SP_EMR_GetServicePrescription_Result
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<int> Category_CodeId { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
        public Nullable<int> Intent_CodeId { get; set; }
        public Nullable<System.DateTime> IssueDateEn { get; set; }
        public string IssueDateFa { get; set; }
        public Nullable<int> Location_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<int> Repeats { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    }
    
    /// <summary>
    /// SequenceNumber is a string, so sorting by it compares text and places "100" before "20".
    /// </summary>
    public class SP_EMR_GetTrackingCode_Result
    {
        public string Code { get; set; }
        public string SequenceNumber { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
    }
    
    /// <summary>
    /// StartDateFa and EndDateFa are plain strings; nothing here checks that the start comes before
    /// the end.
    /// </summary>
    public class SP_EMR_GetTravelHistory_Result
    {
        public int Id { get; set; }
        public string EndDateFa { get; set; }
        public string StartDateFa { get; set; }
        public string City { get; set; }
        public string Country { get; set; }
    }
}
