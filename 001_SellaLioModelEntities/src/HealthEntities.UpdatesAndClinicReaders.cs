/*
 * Exposes database stored procedures as typed methods on the Entity Framework context. Each method
 * turns its nullable arguments into named ObjectParameter objects and hands them, with the
 * procedure name, to the wrapped ObjectContext's ExecuteFunction. The first seven methods use the
 * non-generic call, return the int it reports as the affected-row count, and several also pass
 * through an output parameter that the caller supplies. The rest use the generic call and return
 * an ObjectResult whose rows are materialized into the matching result class. No state is kept
 * between calls beyond the context itself, so the methods may be called in any order, but each
 * returned ObjectResult has to be enumerated while the context is still alive.
 */
using System;
using System.Data.Entity;
using System.Data.Entity.Infrastructure;
using System.Data.Entity.Core.Objects;

namespace SellaLio.Model.Entities
{
    public partial class HealthEntities : DbContext
    {
        /// <summary>
        /// Builds one parameter per argument and runs Sp_SetPrivateMessageReadById. A null argument
        /// becomes a parameter that carries only its CLR type and no value, so the database
        /// receives null. The date and time arrive as strings and are passed through unparsed. The
        /// caller creates output and reads output.Value after this returns; the int result is
        /// ExecuteFunction's affected-row count.
        /// </summary>
        public virtual int Sp_SetPrivateMessageReadById(Nullable<int> messageId, string readDate, string readTime, string userName, ObjectParameter output)
        {
            var messageIdParameter = messageId.HasValue ?
                new ObjectParameter("MessageId", messageId) :
                new ObjectParameter("MessageId", typeof(int));
    
            var readDateParameter = readDate != null ?
                new ObjectParameter("ReadDate", readDate) :
                new ObjectParameter("ReadDate", typeof(string));
    
            var readTimeParameter = readTime != null ?
                new ObjectParameter("ReadTime", readTime) :
                new ObjectParameter("ReadTime", typeof(string));
    
            var userNameParameter = userName != null ?
                new ObjectParameter("UserName", userName) :
                new ObjectParameter("UserName", typeof(string));
    
            // The cast reaches the ObjectContext that DbContext wraps, because ExecuteFunction
            // lives there. Each ObjectParameter name has to match a parameter of the imported
            // function in the model.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetPrivateMessageReadById", messageIdParameter, readDateParameter, readTimeParameter, userNameParameter, output);
        }
    
        /// <summary>
        /// Follows the same pattern, but the parameter names readDate and userName are lower case
        /// here and must stay in step with the function import. A null readDate or userName is sent
        /// as a typed null. The method returns the affected-row count and leaves any value from the
        /// procedure in output.
        /// </summary>
        public virtual int Sp_SetPublicMessageRead(string readDate, string userName, ObjectParameter output)
        {
            var readDateParameter = readDate != null ?
                new ObjectParameter("readDate", readDate) :
                new ObjectParameter("readDate", typeof(string));
    
            var userNameParameter = userName != null ?
                new ObjectParameter("userName", userName) :
                new ObjectParameter("userName", typeof(string));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetPublicMessageRead", readDateParameter, userNameParameter, output);
        }
    
        /// <summary>
        /// For example, commentId 12 with confirmed null sends CommentId = 12 and a Confirmed
        /// parameter typed bool with no value. The caller reads the outcome from output.Value.
        /// </summary>
        public virtual int Sp_SetSectionCommentConfirm(Nullable<int> commentId, Nullable<bool> confirmed, ObjectParameter output)
        {
            var commentIdParameter = commentId.HasValue ?
                new ObjectParameter("CommentId", commentId) :
                new ObjectParameter("CommentId", typeof(int));
    
            var confirmedParameter = confirmed.HasValue ?
                new ObjectParameter("Confirmed", confirmed) :
                new ObjectParameter("Confirmed", typeof(bool));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_SetSectionCommentConfirm", commentIdParameter, confirmedParameter, output);
        }
    
        /// <summary>
        /// Unlike the setters above, this takes no output parameter, so the only feedback is the
        /// affected-row count that ExecuteFunction returns.
        /// </summary>
        public virtual int Sp_UpdateFaqAnswer(Nullable<int> faqId, string answer)
        {
            var faqIdParameter = faqId.HasValue ?
                new ObjectParameter("faqId", faqId) :
                new ObjectParameter("faqId", typeof(int));
    
            var answerParameter = answer != null ?
                new ObjectParameter("answer", answer) :
                new ObjectParameter("answer", typeof(string));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_UpdateFaqAnswer", faqIdParameter, answerParameter);
        }
    
        /// <summary>
        /// A null status is sent as a bool-typed parameter with no value, not as false, so the
        /// procedure sees three possible states.
        /// </summary>
        public virtual int Sp_UpdateFaqStatus(Nullable<int> faqId, Nullable<bool> status)
        {
            var faqIdParameter = faqId.HasValue ?
                new ObjectParameter("faqId", faqId) :
                new ObjectParameter("faqId", typeof(int));
    
            var statusParameter = status.HasValue ?
                new ObjectParameter("status", status) :
                new ObjectParameter("status", typeof(bool));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_UpdateFaqStatus", faqIdParameter, statusParameter);
        }
    
        /// <summary>
        /// Takes a single argument and gives no read-back of a new count, only the affected-row
        /// count.
        /// </summary>
        public virtual int Sp_UpdateSectionVisitCount(Nullable<int> sectionId)
        {
            var sectionIdParameter = sectionId.HasValue ?
                new ObjectParameter("SectionId", sectionId) :
                new ObjectParameter("SectionId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_UpdateSectionVisitCount", sectionIdParameter);
        }
    
        /// <summary>
        /// Takes four typed inputs plus the caller's output parameter. readDate is a string while
        /// senderIsUser is a nullable bool, so callers pass the date already formatted as text.
        /// </summary>
        public virtual int Sp_UpdateUserMessagesIsRead(Nullable<int> hospitalId, Nullable<int> userId, string readDate, Nullable<bool> senderIsUser, ObjectParameter output)
        {
            var hospitalIdParameter = hospitalId.HasValue ?
                new ObjectParameter("HospitalId", hospitalId) :
                new ObjectParameter("HospitalId", typeof(int));
    
            var userIdParameter = userId.HasValue ?
                new ObjectParameter("UserId", userId) :
                new ObjectParameter("UserId", typeof(int));
    
            var readDateParameter = readDate != null ?
                new ObjectParameter("ReadDate", readDate) :
                new ObjectParameter("ReadDate", typeof(string));
    
            var senderIsUserParameter = senderIsUser.HasValue ?
                new ObjectParameter("SenderIsUser", senderIsUser) :
                new ObjectParameter("SenderIsUser", typeof(bool));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_UpdateUserMessagesIsRead", hospitalIdParameter, userIdParameter, readDateParameter, senderIsUserParameter, output);
        }
    
        /// <summary>
        /// Reads rows into Sp_GetSlider_Result through the generic ExecuteFunction. The
        /// ObjectResult it returns can be enumerated only once, so a caller that needs the rows
        /// twice has to copy them first, for example with ToList.
        /// </summary>
        public virtual ObjectResult<Sp_GetSlider_Result> Sp_GetSlider(Nullable<int> clinicId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetSlider_Result>("Sp_GetSlider", clinicIdParameter);
        }
    
        /// <summary>
        /// Takes the same ClinicId input as Sp_GetSlider but runs a different procedure and
        /// materializes into Sp_GetSliderMange_Result.
        /// </summary>
        public virtual ObjectResult<Sp_GetSliderMange_Result> Sp_GetSliderMange(Nullable<int> clinicId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetSliderMange_Result>("Sp_GetSliderMange", clinicIdParameter);
        }
    
        /// <summary>
        /// Filters by one nullable insurance id; a null id is sent as an int-typed parameter with
        /// no value.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetClinicByInsurance_Result> Sp_Reserve_GetClinicByInsurance(Nullable<int> insuranceId)
        {
            var insuranceIdParameter = insuranceId.HasValue ?
                new ObjectParameter("InsuranceId", insuranceId) :
                new ObjectParameter("InsuranceId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetClinicByInsurance_Result>("Sp_Reserve_GetClinicByInsurance", insuranceIdParameter);
        }
    
        /// <summary>
        /// Converts all five nullable ints the same way. For example, clinicId 3 and doctorId 7
        /// with the rest null send ClinicId = 3, DoctorId = 7, and three empty int parameters for
        /// ServiceTypeId, Days and ReserveTypeId.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetDoctorNearestScheduleByAppointments_Result> Sp_Reserve_GetDoctorNearestScheduleByAppointments(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<int> serviceTypeId, Nullable<int> days, Nullable<int> reserveTypeId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            var doctorIdParameter = doctorId.HasValue ?
                new ObjectParameter("DoctorId", doctorId) :
                new ObjectParameter("DoctorId", typeof(int));
    
            var serviceTypeIdParameter = serviceTypeId.HasValue ?
                new ObjectParameter("ServiceTypeId", serviceTypeId) :
                new ObjectParameter("ServiceTypeId", typeof(int));
    
            var daysParameter = days.HasValue ?
                new ObjectParameter("Days", days) :
                new ObjectParameter("Days", typeof(int));
    
            var reserveTypeIdParameter = reserveTypeId.HasValue ?
                new ObjectParameter("ReserveTypeId", reserveTypeId) :
                new ObjectParameter("ReserveTypeId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetDoctorNearestScheduleByAppointments_Result>("Sp_Reserve_GetDoctorNearestScheduleByAppointments", clinicIdParameter, doctorIdParameter, serviceTypeIdParameter, daysParameter, reserveTypeIdParameter);
        }
    
        /// <summary>
        /// Takes the same five inputs, built identically, as
        /// Sp_Reserve_GetDoctorNearestScheduleByAppointments; only the procedure name and the
        /// result class differ.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetDoctorNearestScheduleToday_Result> Sp_Reserve_GetDoctorNearestScheduleToday(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<int> serviceTypeId, Nullable<int> days, Nullable<int> reserveTypeId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            var doctorIdParameter = doctorId.HasValue ?
                new ObjectParameter("DoctorId", doctorId) :
                new ObjectParameter("DoctorId", typeof(int));
    
            var serviceTypeIdParameter = serviceTypeId.HasValue ?
                new ObjectParameter("ServiceTypeId", serviceTypeId) :
                new ObjectParameter("ServiceTypeId", typeof(int));
    
            var daysParameter = days.HasValue ?
                new ObjectParameter("Days", days) :
                new ObjectParameter("Days", typeof(int));
    
            var reserveTypeIdParameter = reserveTypeId.HasValue ?
                new ObjectParameter("ReserveTypeId", reserveTypeId) :
                new ObjectParameter("ReserveTypeId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetDoctorNearestScheduleToday_Result>("Sp_Reserve_GetDoctorNearestScheduleToday", clinicIdParameter, doctorIdParameter, serviceTypeIdParameter, daysParameter, reserveTypeIdParameter);
        }
    
        /// <summary>
        /// GroupByDate is a nullable bool, so null, true and false reach the procedure as three
        /// distinct inputs.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetDoctorScheduleAll_Result> Sp_Reserve_GetDoctorScheduleAll(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<int> serviceTypeId, Nullable<bool> groupByDate)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            var doctorIdParameter = doctorId.HasValue ?
                new ObjectParameter("DoctorId", doctorId) :
                new ObjectParameter("DoctorId", typeof(int));
    
            var serviceTypeIdParameter = serviceTypeId.HasValue ?
                new ObjectParameter("ServiceTypeId", serviceTypeId) :
                new ObjectParameter("ServiceTypeId", typeof(int));
    
            var groupByDateParameter = groupByDate.HasValue ?
                new ObjectParameter("GroupByDate", groupByDate) :
                new ObjectParameter("GroupByDate", typeof(bool));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetDoctorScheduleAll_Result>("Sp_Reserve_GetDoctorScheduleAll", clinicIdParameter, doctorIdParameter, serviceTypeIdParameter, groupByDateParameter);
        }
    
        /// <summary>
        /// This is the only method here with a DateTime input: appointmentDate goes through as a
        /// DateTime-typed parameter, and that parameter is empty when the argument is null. The
        /// shiftId parameter name is lower case and must stay in step with the function import.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetDoctorScheduleAppointMentsAll_Result> Sp_Reserve_GetDoctorScheduleAppointMentsAll(Nullable<int> clinicId, Nullable<int> doctorId, Nullable<int> shiftId, Nullable<int> days, Nullable<int> reserveTypeId, Nullable<System.DateTime> appointmentDate, Nullable<int> serviceTypeId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            var doctorIdParameter = doctorId.HasValue ?
                new ObjectParameter("DoctorId", doctorId) :
                new ObjectParameter("DoctorId", typeof(int));
    
            var shiftIdParameter = shiftId.HasValue ?
                new ObjectParameter("shiftId", shiftId) :
                new ObjectParameter("shiftId", typeof(int));
    
            var daysParameter = days.HasValue ?
                new ObjectParameter("Days", days) :
                new ObjectParameter("Days", typeof(int));
    
            var reserveTypeIdParameter = reserveTypeId.HasValue ?
                new ObjectParameter("ReserveTypeId", reserveTypeId) :
                new ObjectParameter("ReserveTypeId", typeof(int));
    
            var appointmentDateParameter = appointmentDate.HasValue ?
                new ObjectParameter("AppointmentDate", appointmentDate) :
                new ObjectParameter("AppointmentDate", typeof(System.DateTime));
    
            var serviceTypeIdParameter = serviceTypeId.HasValue ?
                new ObjectParameter("ServiceTypeId", serviceTypeId) :
                new ObjectParameter("ServiceTypeId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetDoctorScheduleAppointMentsAll_Result>("Sp_Reserve_GetDoctorScheduleAppointMentsAll", clinicIdParameter, doctorIdParameter, shiftIdParameter, daysParameter, reserveTypeIdParameter, appointmentDateParameter, serviceTypeIdParameter);
        }
    
        /// <summary>
        /// Takes no arguments and passes no parameters, so the procedure runs with nothing to
        /// filter on.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetInsurances_Result> Sp_Reserve_GetInsurances()
        {
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetInsurances_Result>("Sp_Reserve_GetInsurances");
        }
    
        /// <summary>
        /// Returns gallery rows for one clinic id as Sp_GetGallery_Result; a null clinic id is sent
        /// as an empty int parameter.
        /// </summary>
        public virtual ObjectResult<Sp_GetGallery_Result> Sp_GetGallery(Nullable<int> clinicId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetGallery_Result>("Sp_GetGallery", clinicIdParameter);
        }
    
        /// <summary>
        /// Keyed by a category id rather than the clinic id that the other slider readers take.
        /// </summary>
        public virtual ObjectResult<Sp_GetSliderWithClinicType_Result> Sp_GetSliderWithClinicType(Nullable<int> categoryId)
        {
            var categoryIdParameter = categoryId.HasValue ?
                new ObjectParameter("CategoryId", categoryId) :
                new ObjectParameter("CategoryId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetSliderWithClinicType_Result>("Sp_GetSliderWithClinicType", categoryIdParameter);
        }
    
        /// <summary>
        /// Looks up by a plain Id parameter; a null id is still sent, as an empty int parameter.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetClinicSettingById_Result> Sp_Reserve_GetClinicSettingById(Nullable<int> id)
        {
            var idParameter = id.HasValue ?
                new ObjectParameter("Id", id) :
                new ObjectParameter("Id", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetClinicSettingById_Result>("Sp_Reserve_GetClinicSettingById", idParameter);
        }
    
        /// <summary>
        /// Has the same single-int shape as Sp_Reserve_GetClinicSettingById but is keyed by
        /// ClinicId instead of the setting's own Id.
        /// </summary>
        public virtual ObjectResult<Sp_Reserve_GetClinicSettings_Result> Sp_Reserve_GetClinicSettings(Nullable<int> clinicId)
        {
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Reserve_GetClinicSettings_Result>("Sp_Reserve_GetClinicSettings", clinicIdParameter);
        }
    }
}
