#pragma warning disable 1591

namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity;
    using System.Data.Entity.Infrastructure;
    using System.Data.Entity.Core.Objects;
    using System.Data.Entity.Core.Metadata.Edm;
    using System.Data.Entity.Core.EntityClient;

    
    /// <summary>
    /// Holds the same clinic fields as Sp_Reserve_GetDoctorClinics_Result plus typeId, typeTitle,
    /// enableCalendar, tags and location. Only provinceId is nullable, so a row may lack a province
    /// while cityId, countryId and typeId must always have a value.
    /// </summary>
    public class Sp_Reserve_GetClinic_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string address { get; set; }
        public int cityId { get; set; }
        public string cityName { get; set; }
        public Nullable<int> provinceId { get; set; }
        public string provinceName { get; set; }
        public int countryId { get; set; }
        public string countryName { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public bool isSepasActive { get; set; }
        public bool enableCalendar { get; set; }
        public bool chooseAppointmentEnabled { get; set; }
        /// <summary>
        /// These counts are plain ints, so an object created with new reads 0 for each of them
        /// until it is filled. A 0 therefore cannot be told apart from a value that was never set.
        /// </summary>
        public int appointmentGenerateDays { get; set; }
        public int clinicReserveQuota { get; set; }
        public int doctorReserveQuota { get; set; }
        public string description { get; set; }
        public string workingHours { get; set; }
        public string tags { get; set; }
        public string location { get; set; }
        public string imageUrl { get; set; }
    }

    /// <summary>
    /// This is the widest row here, and every property is either nullable or a string, so a row
    /// with any empty column still fits. Repeated column names are kept apart by a suffix or a
    /// change of case (Id, Id1 to Id4; Description, Description1, description2; ShiftId, shiftId1).
    /// Each of these is a separate property with its own value, so reading the unsuffixed one where
    /// a suffixed one is meant silently returns a different column.
    /// </summary>
    public class Sp_Reserve_GetDoctorAppointmentSchedule_Result
    {
        public Nullable<long> lastId { get; set; }
        public Nullable<int> worktimeTypeId { get; set; }
        public string date { get; set; }
        public string dateFa { get; set; }
        /// <summary>
        /// The other schedule rows call this count emptySpots, so code that handles both kinds of
        /// row has to map the two names by hand.
        /// </summary>
        public Nullable<int> emptySlots { get; set; }
        public Nullable<int> Id { get; set; }
        public Nullable<int> DoctorWorkTimeId { get; set; }
        public Nullable<int> ReserveTypeId { get; set; }
        public Nullable<int> Max { get; set; }
        public Nullable<int> ServiceTypeId { get; set; }
        public Nullable<int> Id1 { get; set; }
        public Nullable<int> ShiftId { get; set; }
        /// <summary>
        /// WeekDayId and weekDayId1 are byte? here, but int in
        /// Sp_Reserve_GetDoctorAppointments_Result. Assigning a byte to an int widens implicitly.
        /// Going the other way needs a cast, and in an unchecked context it wraps: (byte)300 gives
        /// 44.
        /// </summary>
        public Nullable<byte> WeekDayId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<int> AllReserveMax { get; set; }
        public Nullable<bool> IsActive { get; set; }
        /// <summary>
        /// FromTime, ToTime, FromTime1 and ToTime1 are TimeSpan? here, while the shift times in the
        /// other rows (shiftFromTime, shiftToTime) are strings. Comparing the two kinds needs the
        /// strings parsed first.
        /// </summary>
        public Nullable<System.TimeSpan> FromTime { get; set; }
        public Nullable<System.TimeSpan> ToTime { get; set; }
        public Nullable<int> ServiceTypeId1 { get; set; }
        public string Description { get; set; }
        public Nullable<int> Id2 { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string Title { get; set; }
        public Nullable<System.TimeSpan> FromTime1 { get; set; }
        public Nullable<System.TimeSpan> ToTime1 { get; set; }
        public string PrintNote { get; set; }
        public Nullable<bool> IsActive1 { get; set; }
        public Nullable<int> Id3 { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string NationalCode { get; set; }
        public string PhoneNumber { get; set; }
        public Nullable<bool> Gender { get; set; }
        public Nullable<int> CityId { get; set; }
        public Nullable<int> SpecialtyId { get; set; }
        public Nullable<int> SpecialtyLevelId { get; set; }
        public string DoctorateNum { get; set; }
        public string Description1 { get; set; }
        public Nullable<int> MedicalHistoryYears { get; set; }
        public Nullable<bool> IsFacultyMember { get; set; }
        public Nullable<bool> IsProfessor { get; set; }
        public Nullable<bool> IsActiveConsultant { get; set; }
        public Nullable<bool> IsActiveReserve { get; set; }
        public Nullable<bool> IsActiveHomecare { get; set; }
        public Nullable<int> UserId { get; set; }
        public string ImageUrl { get; set; }
        public string DocumentUrl { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        public Nullable<int> ModifyByUserId { get; set; }
        public Nullable<bool> ModifyBySelf { get; set; }
        public Nullable<int> Darmangah_DoctorID { get; set; }
        public string Tags { get; set; }
        public string Sh_Nezam { get; set; }
        public string UserName { get; set; }
        public string Password { get; set; }
        public Nullable<int> PrefixId { get; set; }
        public Nullable<int> SecondSpecialtyId { get; set; }
        public Nullable<int> SecondSpecialtyLevelId { get; set; }
        public string SpecialtyArea { get; set; }
        public string OfficeAddress { get; set; }
        public string OfficePhones { get; set; }
        public string OfficeWorkHours { get; set; }
        public Nullable<int> old_teb20_id { get; set; }
        public Nullable<byte> Id4 { get; set; }
        public string Title1 { get; set; }
        public Nullable<byte> Priority { get; set; }
        /// <summary>
        /// clinicId1, doctorId1, shiftId1 and weekDayId1 differ from ClinicId, DoctorId, ShiftId
        /// and WeekDayId only by case and suffix. C# treats them as distinct properties, so
        /// autocomplete can easily pick the wrong one.
        /// </summary>
        public Nullable<int> clinicId1 { get; set; }
        public Nullable<int> doctorId1 { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> shiftId1 { get; set; }
        public string shiftTitle { get; set; }
        public string printNote1 { get; set; }
        public Nullable<byte> weekDayId1 { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> serviceTypeId2 { get; set; }
        public string description2 { get; set; }
    }

    /// <summary>
    /// An appointment row with the same properties as Sp_Reserve_GetDoctorEmptyAppointments_Result
    /// minus worktimeTypeId. Because expired is bool?, the test if (row.expired) does not compile,
    /// and row.expired == true treats null as not expired.
    /// </summary>
    public class Sp_Reserve_GetDoctorAppointments_Result
    {
        public long id { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorateNumber { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public int weekDayId { get; set; }
        public string weekDayTitle { get; set; }
        /// <summary>
        /// The dates and times in this row are strings, so sorting or comparing them compares text,
        /// not time. For example, if times are written without a leading zero, "9:00" sorts after
        /// "10:00" because '9' (0x39) is greater than '1' (0x31).
        /// </summary>
        public string date { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public Nullable<bool> expired { get; set; }
        /// <summary>
        /// lockId is a non-nullable long, so unlike rn it cannot carry an empty value. A row whose
        /// lock column is null cannot be held in this property.
        /// </summary>
        public long lockId { get; set; }
        public Nullable<long> rn { get; set; }
        public string dateFa { get; set; }
    }

    /// <summary>
    /// Shares most doctor fields with Sp_Reserve_GetDoctorInfo_Result but carries clinicId, which
    /// that class lacks. In turn it lacks that class's prefix, second-specialty level, office, tags
    /// and rating fields.
    /// </summary>
    public class Sp_Reserve_GetDoctorByDoctorateNum_Result
    {
        public int userId { get; set; }
        public int doctorId { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string imageUrl { get; set; }
        public string doctorateNumber { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public bool gender { get; set; }
        public string phoneNumber { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        public Nullable<int> secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public string specialtyArea { get; set; }
        /// <summary>
        /// forwardDay is a byte, so it can only hold 0 to 255. Any larger number would have to be
        /// cast down and would wrap.
        /// </summary>
        public byte forwardDay { get; set; }
        public int visitDuration { get; set; }
        /// <summary>
        /// startAppointmentDate is a real DateTime, unlike the string dates in the schedule rows,
        /// so date arithmetic on it works directly without parsing.
        /// </summary>
        public System.DateTime startAppointmentDate { get; set; }
        public bool activeReserve { get; set; }
        public bool active { get; set; }
        public int clinicId { get; set; }
        public bool freeCost { get; set; }
        public string description { get; set; }
    }

    /// <summary>
    /// reserveMax and allReserveMax are always present (non-nullable), while dayDifference and
    /// emptySpots may be null. The date comes as two strings, dateEn and dateFa, and neither is
    /// parsed here.
    /// </summary>
    public class Sp_Reserve_GetDoctorClinicSchedule_Result
    {
        public int id { get; set; }
        public int shiftId { get; set; }
        public int doctorId { get; set; }
        public byte weekDayId { get; set; }
        public string weekDay { get; set; }
        public int allReserveMax { get; set; }
        public string description { get; set; }
        public int clinicId { get; set; }
        public string shiftTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public string shiftPrintNote { get; set; }
        public string dateEn { get; set; }
        public int reserveMax { get; set; }
        public string dateFa { get; set; }
        /// <summary>
        /// Arithmetic on these int? values is lifted: emptySpots - 1 gives null, not -1, when
        /// emptySpots is null. A comparison such as emptySpots &gt; 0 gives false for null, the
        /// same answer as for 0.
        /// </summary>
        public Nullable<int> dayDifference { get; set; }
        public Nullable<int> emptySpots { get; set; }
    }

    /// <summary>
    /// Holds the clinic fields of Sp_Reserve_GetClinic_Result without typeId, typeTitle,
    /// enableCalendar, tags or location.
    /// </summary>
    public class Sp_Reserve_GetDoctorClinics_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string address { get; set; }
        public int cityId { get; set; }
        public string cityName { get; set; }
        public Nullable<int> provinceId { get; set; }
        public string provinceName { get; set; }
        public int countryId { get; set; }
        public string countryName { get; set; }
        public bool isSepasActive { get; set; }
        public bool chooseAppointmentEnabled { get; set; }
        public int appointmentGenerateDays { get; set; }
        public int clinicReserveQuota { get; set; }
        public int doctorReserveQuota { get; set; }
        public string description { get; set; }
        public string workingHours { get; set; }
        public string imageUrl { get; set; }
    }

    /// <summary>
    /// Holds the same properties as Sp_Reserve_GetDoctorWeeklySchedule_Result minus serviceTypeId
    /// and serviceTypeTitle. All value-type fields are non-nullable.
    /// </summary>
    public class Sp_Reserve_GetDoctorDaySchedule_Result
    {
        public int id { get; set; }
        public int shiftId { get; set; }
        public int doctorId { get; set; }
        public byte weekDayId { get; set; }
        public string weekDay { get; set; }
        public int allReserveMax { get; set; }
        public int clinicId { get; set; }
        public string shiftTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public string description { get; set; }
        public string shiftPrintNote { get; set; }
    }

    /// <summary>
    /// Holds the appointment fields of Sp_Reserve_GetDoctorAppointments_Result plus a non-nullable
    /// worktimeTypeId. expired stays bool? and lockId stays a non-nullable long.
    /// </summary>
    public class Sp_Reserve_GetDoctorEmptyAppointments_Result
    {
        public long id { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorateNumber { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public int weekDayId { get; set; }
        public string weekDayTitle { get; set; }
        public string date { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public int worktimeTypeId { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public Nullable<bool> expired { get; set; }
        public long lockId { get; set; }
        public Nullable<long> rn { get; set; }
        public string dateFa { get; set; }
    }

    /// <summary>
    /// Compared with Sp_Reserve_GetDoctorByDoctorateNum_Result, this row adds CheckIns, prefix,
    /// second-specialty level, office details, startAppointmentDateFa, isReserveRestricted, tags
    /// and rating, and drops clinicId.
    /// </summary>
    public class Sp_Reserve_GetDoctorInfo_Result
    {
        public string CheckIns { get; set; }
        public int userId { get; set; }
        public int doctorId { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string imageUrl { get; set; }
        public string doctorateNumber { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public bool gender { get; set; }
        public int prefixId { get; set; }
        public string prefixTitle { get; set; }
        public string phoneNumber { get; set; }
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
        public byte forwardDay { get; set; }
        public int visitDuration { get; set; }
        public System.DateTime startAppointmentDate { get; set; }
        public string startAppointmentDateFa { get; set; }
        public bool activeReserve { get; set; }
        public bool isReserveRestricted { get; set; }
        public bool active { get; set; }
        public bool freeCost { get; set; }
        public string tags { get; set; }
        /// <summary>
        /// rating is decimal?. LINQ's Average over decimal? skips nulls, so ratings of 4, null and
        /// 5 average to 4.5, not 3.
        /// </summary>
        public Nullable<decimal> rating { get; set; }
        public string description { get; set; }
    }

    /// <summary>
    /// Holds exactly the same property list as Sp_Reserve_GetDoctorNearestScheduleToday_Result, yet
    /// neither type converts to the other. id is long? here while lockId is a non-nullable long.
    /// </summary>
    public class Sp_Reserve_GetDoctorNearestScheduleByAppointments_Result
    {
        public Nullable<long> id { get; set; }
        public Nullable<int> worktimeTypeId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public Nullable<int> emptySpots { get; set; }
        public Nullable<int> AppointmentNumber { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> dayDifference { get; set; }
        /// <summary>
        /// TimeFrom is a single string, separate from shiftFromTime and shiftToTime. Its capital T
        /// is the only thing that tells it apart from the timeFrom in the appointment rows.
        /// </summary>
        public string TimeFrom { get; set; }
        public Nullable<int> visitDuration { get; set; }
        public long lockId { get; set; }
    }

    /// <summary>
    /// Shares every property and type with
    /// Sp_Reserve_GetDoctorNearestScheduleByAppointments_Result, so code written for one row type
    /// has to be duplicated or mapped to serve the other.
    /// </summary>
    public class Sp_Reserve_GetDoctorNearestScheduleToday_Result
    {
        public Nullable<long> id { get; set; }
        public Nullable<int> worktimeTypeId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public Nullable<int> emptySpots { get; set; }
        public Nullable<int> AppointmentNumber { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> dayDifference { get; set; }
        public string TimeFrom { get; set; }
        public Nullable<int> visitDuration { get; set; }
        public long lockId { get; set; }
    }

    /// <summary>
    /// allReserveMax is always present, but reserveTypeId and reserveMax may be null. A row can
    /// therefore carry an overall limit with no per-type limit, and reserveMax + 1 on such a row
    /// gives null.
    /// </summary>
    public class Sp_Reserve_GetDoctorReserveMax_Result
    {
        public int id { get; set; }
        public int shiftId { get; set; }
        public int doctorId { get; set; }
        public int allReserveMax { get; set; }
        public Nullable<int> reserveTypeId { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public int clinicId { get; set; }
        public string shiftTitle { get; set; }
        public string shiftPrintNote { get; set; }
    }

    /// <summary>
    /// Unlike the other schedule rows, this one has no lastId or emptySpots, and its id is int?
    /// where the nearest-schedule rows use long?. TimeFrom and visitDuration are carried as in
    /// those rows.
    /// </summary>
    public class Sp_Reserve_GetDoctorScheduleAll_Result
    {
        public Nullable<int> worktimeTypeId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public Nullable<int> id { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> dayDifference { get; set; }
        public string TimeFrom { get; set; }
        public Nullable<int> visitDuration { get; set; }
    }

    /// <summary>
    /// Only Id, DoctorWorktimeTypeId, AppointmentNumber, reserveTypeId, StatusId and lockId are
    /// non-nullable; every other value type here may be null. Casing is mixed (Id and StatusId
    /// beside shiftId and doctorId), and code must use each name exactly as written.
    /// </summary>
    public class Sp_Reserve_GetDoctorScheduleAppointMentsAll_Result
    {
        public long Id { get; set; }
        public int DoctorWorktimeTypeId { get; set; }
        public int AppointmentNumber { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public int reserveTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string reserveTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public string TimeFrom { get; set; }
        public Nullable<int> visitDuration { get; set; }
        public int StatusId { get; set; }
        public long lockId { get; set; }
    }

    /// <summary>
    /// Holds the same properties as Sp_Reserve_GetDoctorAppointments_Result without expired and
    /// lockId, so code that needs either value cannot take this row.
    /// </summary>
    public class Sp_Reserve_GetDoctorScheduleAppointments_Result
    {
        public long id { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorateNumber { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public int weekDayId { get; set; }
        public string weekDayTitle { get; set; }
        public string date { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public Nullable<long> rn { get; set; }
        public string dateFa { get; set; }
    }

    /// <summary>
    /// Holds the properties of Sp_Reserve_GetDoctorScheduleByAppointments_Result plus forwardDay,
    /// which is a non-nullable byte even though the rest of the row is mostly nullable.
    /// </summary>
    public class Sp_Reserve_GetDoctorScheduleByAppointmentsFilter_Result
    {
        /// <summary>
        /// lastId is long? while id is int?. Narrowing lastId to int needs a cast, and any value
        /// above 2,147,483,647 wraps in an unchecked context.
        /// </summary>
        public Nullable<long> lastId { get; set; }
        public Nullable<int> worktimeTypeId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public Nullable<int> emptySpots { get; set; }
        public Nullable<int> id { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public byte forwardDay { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> dayDifference { get; set; }
    }

    /// <summary>
    /// Holds the same schedule fields as the filter variant above, without forwardDay. Every value
    /// type here is nullable.
    /// </summary>
    public class Sp_Reserve_GetDoctorScheduleByAppointments_Result
    {
        public Nullable<long> lastId { get; set; }
        public Nullable<int> worktimeTypeId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public Nullable<int> emptySpots { get; set; }
        public Nullable<int> id { get; set; }
        public Nullable<int> shiftId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<byte> weekDayId { get; set; }
        public string weekDay { get; set; }
        public Nullable<int> allReserveMax { get; set; }
        public string description { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string shiftTitle { get; set; }
        public Nullable<int> serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public Nullable<int> reserveMax { get; set; }
        public string shiftPrintNote { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> dayDifference { get; set; }
    }

    /// <summary>
    /// defaultCost is a long and requireAppointment a plain bool, so each service-type row always
    /// carries a cost and a yes/no flag.
    /// </summary>
    public class Sp_Reserve_GetDoctorServiceTypes_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string code { get; set; }
        public string terminologyId { get; set; }
        public long defaultCost { get; set; }
        public bool requireAppointment { get; set; }
    }

    public class Sp_Reserve_GetDoctorWeeklySchedule_Result
    {
        public int id { get; set; }
        public int shiftId { get; set; }
        public int doctorId { get; set; }
        public byte weekDayId { get; set; }
        public string weekDay { get; set; }
        public int allReserveMax { get; set; }
        public int serviceTypeId { get; set; }
        public string description { get; set; }
        public string serviceTypeTitle { get; set; }
        public int clinicId { get; set; }
        public string shiftTitle { get; set; }
        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public string shiftPrintNote { get; set; }
    }

    /// <summary>
    /// The two dates and createDate are strings. clinicId, doctorId and active are non-nullable, so
    /// every holiday row carries all three.
    /// </summary>
    public class Sp_Reserve_GetHolidays_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string description { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public string createDate { get; set; }
        public int clinicId { get; set; }
        public int doctorId { get; set; }
        public bool active { get; set; }
    }

    /// <summary>
    /// All three flags are plain bools, so every insurance row has a definite true or false for
    /// each of them.
    /// </summary>
    public class Sp_Reserve_GetInsurances_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public bool freeFranchise { get; set; }
        public bool free { get; set; }
        public bool supplementary { get; set; }
    }

    /// <summary>
    /// The quotas are always present, but the reserved counts may be null. A lifted comparison such
    /// as ReservedOnClinic &gt;= ClinicReserveQuota is false when the count is null, so with a
    /// quota of 5 a null count reads like a count of 0. A count of 5 makes the comparison true.
    /// </summary>
    public class Sp_Reserve_GetIpReserves_Result
    {
        public int ClinicReserveQuota { get; set; }
        public int DoctorReserveQuota { get; set; }
        public Nullable<int> ReservedOnClinic { get; set; }
        public Nullable<int> ReservedForDoctor { get; set; }
    }

    /// <summary>
    /// ReserveTransactionId, ShiftId and TicketNumber are always present, while DoctorId,
    /// TransactionId, PaymentId and IsPaid may be null. IsPaid == true treats null as unpaid.
    /// </summary>
    public class Sp_Reserve_GetLastTicketNumber_Result
    {
        public long ReserveTransactionId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public int ShiftId { get; set; }
        public int TicketNumber { get; set; }
        public Nullable<long> TransactionId { get; set; }
        public Nullable<long> PaymentId { get; set; }
        public Nullable<bool> IsPaid { get; set; }
    }
}
