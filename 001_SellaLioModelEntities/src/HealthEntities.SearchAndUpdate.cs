/*
 * Wraps stored procedures mapped as function imports in the Entity Framework 6 model as typed,
 * overridable methods on the context. Every method follows one pattern: each argument becomes an
 * ObjectParameter carrying its value, or a typed ObjectParameter with no value when the argument
 * is null, and the whole set goes by name to ObjectContext.ExecuteFunction. Methods that return
 * ObjectResult<T> turn the procedure's rows into the matching result type. Methods that return int
 * give back the affected-row count the provider reports. Three methods take a caller-built output
 * parameter that holds the procedure's output value after the call. The methods keep no state of
 * their own, and each call runs one procedure on the context's connection.
 */
using System;
using System.Data.Entity;
using System.Data.Entity.Infrastructure;

namespace SellaLio.Model.Entities
{
    public partial class HealthEntities : DbContext
    {
        /// <summary>
        /// Runs Sp_Reserve_SearchClinics with eight optional filters and paging values and returns
        /// its rows as Sp_Reserve_SearchClinics_Result objects. The returned ObjectResult can be
        /// enumerated only once, so a caller that needs the rows twice should copy them into a list
        /// first.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_Reserve_SearchClinics_Result> Sp_Reserve_SearchClinics(string term, Nullable<int> cityId, Nullable<int> categoryId, Nullable<int> clinicTypeId, Nullable<int> specialityId, Nullable<int> serviceTypeId, Nullable<int> pageNum, Nullable<int> pageSize)
        {
            // A null term is still sent, as a string-typed parameter with no value, so the
            // procedure always receives all eight parameters. The type is given explicitly because
            // EF cannot infer a parameter type from a null value.
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("Term", typeof(string));
            var cityIdParameter = cityId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CityId", cityId) : new System.Data.Entity.Core.Objects.ObjectParameter("CityId", typeof(int));
            var categoryIdParameter = categoryId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CategoryId", categoryId) : new System.Data.Entity.Core.Objects.ObjectParameter("CategoryId", typeof(int));
            var clinicTypeIdParameter = clinicTypeId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicTypeId", clinicTypeId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicTypeId", typeof(int));
            var specialityIdParameter = specialityId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("SpecialityId", specialityId) : new System.Data.Entity.Core.Objects.ObjectParameter("SpecialityId", typeof(int));
            var serviceTypeIdParameter = serviceTypeId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ServiceTypeId", serviceTypeId) : new System.Data.Entity.Core.Objects.ObjectParameter("ServiceTypeId", typeof(int));
            // Page values are passed through unchanged. There is no range check here, so 0 or
            // negative numbers reach the procedure as given, and a null page number or size
            // arrives as NULL.
            var pageNumParameter = pageNum.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageNum", pageNum) : new System.Data.Entity.Core.Objects.ObjectParameter("PageNum", typeof(int));
            var pageSizeParameter = pageSize.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", pageSize) : new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", typeof(int));

            // DbContext exposes its underlying ObjectContext only through the explicit
            // IObjectContextAdapter interface, hence the cast. The first argument names the
            // function import, and each parameter is matched to it by name, so renaming a
            // parameter string here breaks the call.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_SearchClinics_Result>("Sp_Reserve_SearchClinics", termParameter, cityIdParameter, categoryIdParameter, clinicTypeIdParameter, specialityIdParameter, serviceTypeIdParameter, pageNumParameter, pageSizeParameter);
        }

        /// <summary>
        /// Runs Sp_Reserve_SearchDoctors with up to eleven filters and returns its rows as
        /// Sp_Reserve_SearchDoctors_Result objects. The onlyStats flag is forwarded to the
        /// procedure as given, and this method does not change the shape of the result based on it.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_Reserve_SearchDoctors_Result> Sp_Reserve_SearchDoctors(string term, Nullable<int> clinicId, string specialityId, Nullable<int> departmentId, Nullable<int> serviceTypeId, Nullable<int> userId, Nullable<int> cityId, Nullable<System.DateTime> appoinmentDate, Nullable<int> pageSize, Nullable<int> pageNumber, Nullable<bool> onlyStats)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("Term", typeof(string));
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));
            // Unlike Sp_Reserve_SearchClinics, SpecialityId is a string here and goes out as a
            // string-typed parameter. Any format the procedure expects inside that string, such as
            // several ids in one value, is not checked here.
            var specialityIdParameter = specialityId != null ? new System.Data.Entity.Core.Objects.ObjectParameter("SpecialityId", specialityId) : new System.Data.Entity.Core.Objects.ObjectParameter("SpecialityId", typeof(string));
            var departmentIdParameter = departmentId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("DepartmentId", departmentId) : new System.Data.Entity.Core.Objects.ObjectParameter("DepartmentId", typeof(int));
            var serviceTypeIdParameter = serviceTypeId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ServiceTypeId", serviceTypeId) : new System.Data.Entity.Core.Objects.ObjectParameter("ServiceTypeId", typeof(int));
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));
            var cityIdParameter = cityId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CityId", cityId) : new System.Data.Entity.Core.Objects.ObjectParameter("CityId", typeof(int));
            // The parameter name keeps the spelling "AppoinmentDate" used by the function import,
            // and it must stay that way to match.
            var appoinmentDateParameter = appoinmentDate.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("AppoinmentDate", appoinmentDate) : new System.Data.Entity.Core.Objects.ObjectParameter("AppoinmentDate", typeof(System.DateTime));
            var pageSizeParameter = pageSize.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", pageSize) : new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", typeof(int));
            var pageNumberParameter = pageNumber.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageNumber", pageNumber) : new System.Data.Entity.Core.Objects.ObjectParameter("PageNumber", typeof(int));
            // A null onlyStats is sent as a bool-typed NULL, not as false, so the procedure can
            // tell an unset flag from an explicit false.
            var onlyStatsParameter = onlyStats.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("OnlyStats", onlyStats) : new System.Data.Entity.Core.Objects.ObjectParameter("OnlyStats", typeof(bool));

            // The eleven parameters are passed in the same order as the method signature. EF still
            // binds them by name, so their order here does not change which value reaches which
            // procedure parameter.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_SearchDoctors_Result>("Sp_Reserve_SearchDoctors", termParameter, clinicIdParameter, specialityIdParameter, departmentIdParameter, serviceTypeIdParameter, userIdParameter, cityIdParameter, appoinmentDateParameter, pageSizeParameter, pageNumberParameter, onlyStatsParameter);
        }

        /// <summary>
        /// Runs Sp_Reserve_UpdateAppointmentListStatus for a clinic, doctor and date, and returns
        /// the affected-row count rather than rows. Any null argument is sent to the procedure as a
        /// typed NULL, with no guard here.
        /// </summary>
        public virtual int Sp_Reserve_UpdateAppointmentListStatus(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<System.DateTime> appointmentDate, Nullable<int> statusId)
        {
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));
            var doctorIdParameter = doctorId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("DoctorId", doctorId) : new System.Data.Entity.Core.Objects.ObjectParameter("DoctorId", typeof(int));
            var appointmentDateParameter = appointmentDate.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("AppointmentDate", appointmentDate) : new System.Data.Entity.Core.Objects.ObjectParameter("AppointmentDate", typeof(System.DateTime));
            var statusIdParameter = statusId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("StatusId", statusId) : new System.Data.Entity.Core.Objects.ObjectParameter("StatusId", typeof(int));

            // The non-generic ExecuteFunction runs the procedure without reading any rows it
            // returns and yields only the row count the provider reports.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_Reserve_UpdateAppointmentListStatus", clinicIdParameter, doctorIdParameter, appointmentDateParameter, statusIdParameter);
        }

        /// <summary>
        /// Runs Sp_Reserve_UpdateDoctorAppointmentStatus for a single appointment and returns the
        /// affected-row count. The appointment id is a long, unlike the int ids used elsewhere in
        /// this class.
        /// </summary>
        public virtual int Sp_Reserve_UpdateDoctorAppointmentStatus(Nullable<long> appointmentId, Nullable<int> statusId)
        {
            // When no appointment id is supplied, the parameter is typed as long, so its declared
            // type stays the same whether or not a value is present.
            var appointmentIdParameter = appointmentId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("AppointmentId", appointmentId) : new System.Data.Entity.Core.Objects.ObjectParameter("AppointmentId", typeof(long));
            var statusIdParameter = statusId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("StatusId", statusId) : new System.Data.Entity.Core.Objects.ObjectParameter("StatusId", typeof(int));

            // Only the procedure's reported row count comes back to the caller. Any result set it
            // produces is discarded.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_Reserve_UpdateDoctorAppointmentStatus", appointmentIdParameter, statusIdParameter);
        }

        /// <summary>
        /// Runs Sp_Reserve_UpdateReserveTicketNumbers and returns the rows it produces as
        /// Sp_Reserve_UpdateReserveTicketNumbers_Result objects. This lets the caller read values
        /// produced by the same procedure call that performs the update.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_Reserve_UpdateReserveTicketNumbers_Result> Sp_Reserve_UpdateReserveTicketNumbers(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<int> shiftId, Nullable<System.DateTime> reserveDate, Nullable<byte> reserveTypeId)
        {
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));
            var doctorIdParameter = doctorId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("DoctorId", doctorId) : new System.Data.Entity.Core.Objects.ObjectParameter("DoctorId", typeof(int));
            var shiftIdParameter = shiftId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ShiftId", shiftId) : new System.Data.Entity.Core.Objects.ObjectParameter("ShiftId", typeof(int));
            var reserveDateParameter = reserveDate.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ReserveDate", reserveDate) : new System.Data.Entity.Core.Objects.ObjectParameter("ReserveDate", typeof(System.DateTime));
            // reserveTypeId is a byte, so values outside 0 to 255 are rejected by the compiler
            // before they reach this method.
            var reserveTypeIdParameter = reserveTypeId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ReserveTypeId", reserveTypeId) : new System.Data.Entity.Core.Objects.ObjectParameter("ReserveTypeId", typeof(byte));

            // The procedure runs when ExecuteFunction is called, but its rows are read only as the
            // ObjectResult is enumerated. The caller should enumerate or dispose the result before
            // issuing another command on the same connection.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_UpdateReserveTicketNumbers_Result>("Sp_Reserve_UpdateReserveTicketNumbers", clinicIdParameter, doctorIdParameter, shiftIdParameter, reserveDateParameter, reserveTypeIdParameter);
        }

        /// <summary>
        /// Runs Sp_Search with a single text term and returns Sp_Search_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_Search_Result> Sp_Search(string term)
        {
            // This function import names its parameter "term" in lower case. Each method here uses
            // the exact spelling of its own import, so the casing differs from method to method.
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("term", typeof(string));

            // A null term is sent as a string-typed NULL. An empty string is sent as an empty
            // string, and any difference in how the procedure treats the two is decided inside the
            // procedure.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Search_Result>("Sp_Search", termParameter);
        }

        /// <summary>
        /// Runs Sp_SearchConsultants with a term, province and subject, and returns an int. No rows
        /// are passed back to the caller; the int is the affected-row count from the non-generic
        /// ExecuteFunction.
        /// </summary>
        public virtual int Sp_SearchConsultants(string term, Nullable<int> provinceId, Nullable<int> subjectId)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("Term", typeof(string));
            var provinceIdParameter = provinceId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ProvinceId", provinceId) : new System.Data.Entity.Core.Objects.ObjectParameter("ProvinceId", typeof(int));
            var subjectIdParameter = subjectId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", subjectId) : new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", typeof(int));

            // Because the non-generic overload is used, any result set the procedure selects is
            // not read into objects here.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SearchConsultants", termParameter, provinceIdParameter, subjectIdParameter);
        }

        /// <summary>
        /// Runs Sp_SearchHospitalPatients with fourteen optional filters, most of them From/To date
        /// pairs, and returns Sp_SearchHospitalPatients_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_SearchHospitalPatients_Result> Sp_SearchHospitalPatients(Nullable<int> hospitalId, string searchTerm, Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> provinceId, Nullable<int> cityId, Nullable<bool> surgery, string iCDCode, Nullable<System.DateTime> birthDateFrom, Nullable<System.DateTime> birthDateTo, Nullable<System.DateTime> admissionFrom, Nullable<System.DateTime> admissionTo, Nullable<System.DateTime> dischargeFrom, Nullable<System.DateTime> dischargeTo)
        {
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", typeof(int));
            var searchTermParameter = searchTerm != null ? new System.Data.Entity.Core.Objects.ObjectParameter("SearchTerm", searchTerm) : new System.Data.Entity.Core.Objects.ObjectParameter("SearchTerm", typeof(string));
            // Every date bound is sent as a DateTime parameter, or as a DateTime-typed NULL when
            // absent. Nothing here checks that a From value is earlier than its To value; for
            // example, startDate 10 March with endDate 1 March reaches the procedure unchanged.
            var startDateParameter = startDate.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("StartDate", startDate) : new System.Data.Entity.Core.Objects.ObjectParameter("StartDate", typeof(System.DateTime));
            var endDateParameter = endDate.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("EndDate", endDate) : new System.Data.Entity.Core.Objects.ObjectParameter("EndDate", typeof(System.DateTime));
            var provinceIdParameter = provinceId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ProvinceId", provinceId) : new System.Data.Entity.Core.Objects.ObjectParameter("ProvinceId", typeof(int));
            var cityIdParameter = cityId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CityId", cityId) : new System.Data.Entity.Core.Objects.ObjectParameter("CityId", typeof(int));
            // surgery is a nullable bool, so there are three possible values: true, false, or NULL
            // when the caller leaves it unset.
            var surgeryParameter = surgery.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("Surgery", surgery) : new System.Data.Entity.Core.Objects.ObjectParameter("Surgery", typeof(bool));
            var iCDCodeParameter = iCDCode != null ? new System.Data.Entity.Core.Objects.ObjectParameter("ICDCode", iCDCode) : new System.Data.Entity.Core.Objects.ObjectParameter("ICDCode", typeof(string));
            var birthDateFromParameter = birthDateFrom.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("BirthDateFrom", birthDateFrom) : new System.Data.Entity.Core.Objects.ObjectParameter("BirthDateFrom", typeof(System.DateTime));
            var birthDateToParameter = birthDateTo.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("BirthDateTo", birthDateTo) : new System.Data.Entity.Core.Objects.ObjectParameter("BirthDateTo", typeof(System.DateTime));
            var admissionFromParameter = admissionFrom.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("AdmissionFrom", admissionFrom) : new System.Data.Entity.Core.Objects.ObjectParameter("AdmissionFrom", typeof(System.DateTime));
            var admissionToParameter = admissionTo.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("AdmissionTo", admissionTo) : new System.Data.Entity.Core.Objects.ObjectParameter("AdmissionTo", typeof(System.DateTime));
            var dischargeFromParameter = dischargeFrom.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("DischargeFrom", dischargeFrom) : new System.Data.Entity.Core.Objects.ObjectParameter("DischargeFrom", typeof(System.DateTime));
            var dischargeToParameter = dischargeTo.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("DischargeTo", dischargeTo) : new System.Data.Entity.Core.Objects.ObjectParameter("DischargeTo", typeof(System.DateTime));

            // The fourteen parameters are bound by name, so the procedure sees the same set of
            // names on every call, with NULL for each filter the caller leaves unset.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_SearchHospitalPatients_Result>("Sp_SearchHospitalPatients", hospitalIdParameter, searchTermParameter, startDateParameter, endDateParameter, provinceIdParameter, cityIdParameter, surgeryParameter, iCDCodeParameter, birthDateFromParameter, birthDateToParameter, admissionFromParameter, admissionToParameter, dischargeFromParameter, dischargeToParameter);
        }

        /// <summary>
        /// Runs Sp_SearchNews for a term and an optional hospital id and returns
        /// Sp_SearchNews_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_SearchNews_Result> Sp_SearchNews(string term, Nullable<int> hospitalId)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("term", typeof(string));
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", typeof(int));

            // Both parameters are always sent. A missing hospital id arrives as an int-typed NULL.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_SearchNews_Result>("Sp_SearchNews", termParameter, hospitalIdParameter);
        }

        /// <summary>
        /// Runs Sp_SearchPosts for a term and an optional hospital id and returns
        /// Sp_SearchPosts_Result rows, following the same pattern as Sp_SearchNews.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_SearchPosts_Result> Sp_SearchPosts(string term, Nullable<int> hospitalId)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("term", typeof(string));
            // This import spells the parameter "hospitalId", while Sp_SearchNews uses
            // "HospitalId". Each string must match its own function import, so the two should not
            // be copied between methods.
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("hospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("hospitalId", typeof(int));

            // The result is a forward-only ObjectResult. Enumerating it a second time throws, so
            // callers that need the rows twice should copy them first.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_SearchPosts_Result>("Sp_SearchPosts", termParameter, hospitalIdParameter);
        }

        /// <summary>
        /// Runs Sp_SearchQuestions with a term, subject and answered flag and returns
        /// Sp_SearchQuestions_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_SearchQuestions_Result> Sp_SearchQuestions(string term, Nullable<int> subjectId, Nullable<bool> answered)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("Term", typeof(string));
            var subjectIdParameter = subjectId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", subjectId) : new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", typeof(int));
            var answeredParameter = answered.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("Answered", answered) : new System.Data.Entity.Core.Objects.ObjectParameter("Answered", typeof(bool));

            // A null answered flag is sent as a bool-typed NULL, so the procedure receives true,
            // false or NULL.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_SearchQuestions_Result>("Sp_SearchQuestions", termParameter, subjectIdParameter, answeredParameter);
        }

        /// <summary>
        /// Runs Sp_SearchUsers with text filters for term, national code and phone, three id
        /// filters and paging, and returns Sp_SearchUsers_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_SearchUsers_Result> Sp_SearchUsers(string term, string nationalCode, string phone, Nullable<int> cityId, Nullable<int> roleId, Nullable<int> clinicId, Nullable<int> pageSize, Nullable<int> pageNum)
        {
            var termParameter = term != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Term", term) : new System.Data.Entity.Core.Objects.ObjectParameter("Term", typeof(string));
            // nationalCode and phone are passed as strings exactly as given. Any trimming or
            // normalizing has to happen before this call.
            var nationalCodeParameter = nationalCode != null ? new System.Data.Entity.Core.Objects.ObjectParameter("NationalCode", nationalCode) : new System.Data.Entity.Core.Objects.ObjectParameter("NationalCode", typeof(string));
            var phoneParameter = phone != null ? new System.Data.Entity.Core.Objects.ObjectParameter("Phone", phone) : new System.Data.Entity.Core.Objects.ObjectParameter("Phone", typeof(string));
            var cityIdParameter = cityId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CityId", cityId) : new System.Data.Entity.Core.Objects.ObjectParameter("CityId", typeof(int));
            var roleIdParameter = roleId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("RoleId", roleId) : new System.Data.Entity.Core.Objects.ObjectParameter("RoleId", typeof(int));
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));
            var pageSizeParameter = pageSize.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", pageSize) : new System.Data.Entity.Core.Objects.ObjectParameter("PageSize", typeof(int));
            var pageNumParameter = pageNum.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("PageNum", pageNum) : new System.Data.Entity.Core.Objects.ObjectParameter("PageNum", typeof(int));

            // The paging arguments are named pageSize and pageNum here, while
            // Sp_Reserve_SearchClinics takes them in the order pageNum then pageSize. EF binds
            // them by name either way, but callers using positional arguments must follow this
            // method's own order.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_SearchUsers_Result>("Sp_SearchUsers", termParameter, nationalCodeParameter, phoneParameter, cityIdParameter, roleIdParameter, clinicIdParameter, pageSizeParameter, pageNumParameter);
        }

        /// <summary>
        /// Runs SP_Sepas_Get_Doctor_Nobat_Dates and returns SP_Sepas_Get_Doctor_Nobat_Dates_Result
        /// rows. All three arguments are strings, including the two date bounds.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<SP_Sepas_Get_Doctor_Nobat_Dates_Result> SP_Sepas_Get_Doctor_Nobat_Dates(string sH_Nezam, string from_Date, string to_Date)
        {
            var sH_NezamParameter = sH_Nezam != null ? new System.Data.Entity.Core.Objects.ObjectParameter("SH_Nezam", sH_Nezam) : new System.Data.Entity.Core.Objects.ObjectParameter("SH_Nezam", typeof(string));
            // The From_Date and To_Date strings go to the procedure unparsed. This method does not
            // validate their format, so any format mismatch only shows up inside the procedure.
            var from_DateParameter = from_Date != null ? new System.Data.Entity.Core.Objects.ObjectParameter("From_Date", from_Date) : new System.Data.Entity.Core.Objects.ObjectParameter("From_Date", typeof(string));
            var to_DateParameter = to_Date != null ? new System.Data.Entity.Core.Objects.ObjectParameter("To_Date", to_Date) : new System.Data.Entity.Core.Objects.ObjectParameter("To_Date", typeof(string));

            // Each null argument becomes a string-typed NULL, so the procedure always receives all
            // three parameters.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_Sepas_Get_Doctor_Nobat_Dates_Result>("SP_Sepas_Get_Doctor_Nobat_Dates", sH_NezamParameter, from_DateParameter, to_DateParameter);
        }

        /// <summary>
        /// Runs SP_Sepas_Get_HIS_Table_Codes for an optional int ID and returns
        /// SP_Sepas_Get_HIS_Table_Codes_Result rows. A null ID is sent as an int-typed NULL.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<SP_Sepas_Get_HIS_Table_Codes_Result> SP_Sepas_Get_HIS_Table_Codes(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ID", iD) : new System.Data.Entity.Core.Objects.ObjectParameter("ID", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_Sepas_Get_HIS_Table_Codes_Result>("SP_Sepas_Get_HIS_Table_Codes", iDParameter);
        }

        /// <summary>
        /// Runs SP_Sepas_Get_Nobat_Dehi_Doctors, which takes no parameters, and returns its rows as
        /// SP_Sepas_Get_Nobat_Dehi_Doctors_Result objects.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<SP_Sepas_Get_Nobat_Dehi_Doctors_Result> SP_Sepas_Get_Nobat_Dehi_Doctors()
        {
            // With no parameters, only the function import name is passed to ExecuteFunction.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_Sepas_Get_Nobat_Dehi_Doctors_Result>("SP_Sepas_Get_Nobat_Dehi_Doctors");
        }

        /// <summary>
        /// Runs Sp_Sepas_Reserve_GetClinicDoctors for an optional clinic id and returns
        /// Sp_Sepas_Reserve_GetClinicDoctors_Result rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_Sepas_Reserve_GetClinicDoctors_Result> Sp_Sepas_Reserve_GetClinicDoctors(Nullable<int> clinicId)
        {
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Sepas_Reserve_GetClinicDoctors_Result>("Sp_Sepas_Reserve_GetClinicDoctors", clinicIdParameter);
        }

        /// <summary>
        /// Runs Sp_SetCommentConfirm and returns the affected-row count. The caller creates the
        /// output ObjectParameter with the name and type the function import declares for it, and
        /// after this method returns, output.Value holds what the procedure wrote.
        /// </summary>
        public virtual int Sp_SetCommentConfirm(Nullable<int> commentId, Nullable<bool> confirmed, System.Data.Entity.Core.Objects.ObjectParameter output)
        {
            var commentIdParameter = commentId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("commentId", commentId) : new System.Data.Entity.Core.Objects.ObjectParameter("commentId", typeof(int));
            var confirmedParameter = confirmed.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("confirmed", confirmed) : new System.Data.Entity.Core.Objects.ObjectParameter("confirmed", typeof(bool));

            // output is passed to ExecuteFunction as the same object the caller holds, with no
            // wrapping, so the value the procedure writes lands in the caller's parameter.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetCommentConfirm", commentIdParameter, confirmedParameter, output);
        }

        /// <summary>
        /// Runs Sp_SetMessageReadById with a message id, a read date given as a string, a user name
        /// and a caller-supplied output parameter, and returns the affected-row count.
        /// </summary>
        public virtual int Sp_SetMessageReadById(Nullable<int> messageId, string readDate, string userName, System.Data.Entity.Core.Objects.ObjectParameter output)
        {
            var messageIdParameter = messageId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("messageId", messageId) : new System.Data.Entity.Core.Objects.ObjectParameter("messageId", typeof(int));
            var readDateParameter = readDate != null ? new System.Data.Entity.Core.Objects.ObjectParameter("readDate", readDate) : new System.Data.Entity.Core.Objects.ObjectParameter("readDate", typeof(string));
            var userNameParameter = userName != null ? new System.Data.Entity.Core.Objects.ObjectParameter("userName", userName) : new System.Data.Entity.Core.Objects.ObjectParameter("userName", typeof(string));

            // The read date is sent as text, with no parsing here. Its expected format is whatever
            // the procedure accepts, and output.Value is filled only once this call completes.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetMessageReadById", messageIdParameter, readDateParameter, userNameParameter, output);
        }

        /// <summary>
        /// Runs Sp_SetPrivateMessageRead with a read date string, a user name and a caller-supplied
        /// output parameter. Unlike Sp_SetMessageReadById it takes no message id, so only the date
        /// and user name are sent along with the output parameter.
        /// </summary>
        public virtual int Sp_SetPrivateMessageRead(string readDate, string userName, System.Data.Entity.Core.Objects.ObjectParameter output)
        {
            var readDateParameter = readDate != null ? new System.Data.Entity.Core.Objects.ObjectParameter("readDate", readDate) : new System.Data.Entity.Core.Objects.ObjectParameter("readDate", typeof(string));
            var userNameParameter = userName != null ? new System.Data.Entity.Core.Objects.ObjectParameter("userName", userName) : new System.Data.Entity.Core.Objects.ObjectParameter("userName", typeof(string));

            // Returns the affected-row count. The procedure's output value must be read from
            // output.Value after this call, not from the return value.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetPrivateMessageRead", readDateParameter, userNameParameter, output);
        }
    }
}
