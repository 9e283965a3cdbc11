/*
 * Stored procedures in the database are exposed as typed methods on the Entity Framework context.
 * Every method builds one ObjectParameter per argument and passes them to
 * ObjectContext.ExecuteFunction, which it reaches by casting the context to IObjectContextAdapter.
 * A non-null argument becomes a parameter holding its value. A null argument becomes a parameter
 * that has only a declared type, so the procedure receives a database null. Methods returning
 * ObjectResult<T> map each returned row onto T, and that result can be enumerated only once.
 * Methods returning int give back the affected-row count from the non-generic ExecuteFunction
 * overload.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using System.Data.Entity;
using System.Data.Entity.Core.Objects;
using System.Data.Entity.Infrastructure;

namespace SellaLio.Model.Entities
{
public partial class HealthEntities : DbContext
{
    /// <summary>
    /// Updates a post through a procedure and returns the affected-row count. The caller creates
    /// the output ObjectParameter and reads its Value after this returns, because ExecuteFunction
    /// fills it in when the procedure completes.
    /// </summary>
    public virtual int Sp_EditPost(string postTitle, string postDescription, string postImage, string postUrl, string postCreatedDate, Nullable<int> postVisitCount, Nullable<int> postId, ObjectParameter output)
    {
        // Each string argument follows the same pattern. "Hello" becomes
        // ObjectParameter("postTitle", "Hello"), while null becomes a string-typed parameter with
        // no value, so the column is sent a database null rather than an empty string.
        var postTitleParameter = postTitle != null ?
            new ObjectParameter("postTitle", postTitle) :
            new ObjectParameter("postTitle", typeof(string));
    
        var postDescriptionParameter = postDescription != null ?
            new ObjectParameter("postDescription", postDescription) :
            new ObjectParameter("postDescription", typeof(string));
    
        var postImageParameter = postImage != null ?
            new ObjectParameter("postImage", postImage) :
            new ObjectParameter("postImage", typeof(string));
    
        var postUrlParameter = postUrl != null ?
            new ObjectParameter("postUrl", postUrl) :
            new ObjectParameter("postUrl", typeof(string));
    
        // The created date goes to the procedure as text, not as a DateTime, so its format is
        // whatever the caller puts in the string.
        var postCreatedDateParameter = postCreatedDate != null ?
            new ObjectParameter("postCreatedDate", postCreatedDate) :
            new ObjectParameter("postCreatedDate", typeof(string));
    
        // Nullable ints are tested with HasValue. A visit count of 0 is still a value and is sent
        // as 0; only a missing value becomes a typed null.
        var postVisitCountParameter = postVisitCount.HasValue ?
            new ObjectParameter("postVisitCount", postVisitCount) :
            new ObjectParameter("postVisitCount", typeof(int));
    
        var postIdParameter = postId.HasValue ?
            new ObjectParameter("postId", postId) :
            new ObjectParameter("postId", typeof(int));
    
        // The argument order must match the parameter order declared for this function import. The
        // caller's output parameter is passed as it is, so it is the same object the caller
        // inspects afterwards.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_EditPost", postTitleParameter, postDescriptionParameter, postImageParameter, postUrlParameter, postCreatedDateParameter, postVisitCountParameter, postIdParameter, output);
    }

    /// <summary>
    /// Report lookup that can be filtered by admission, national code and doctor. Any of the three
    /// may be null and still reach the procedure as a typed database null.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GeneralActionReport_Result> SP_EMR_GeneralActionReport(Nullable<int> admissionId, string nationalCode, Nullable<int> doctorId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));
    
        // The national code is a string, so it is tested against null rather than with HasValue.
        // An empty string is not null and is sent as it is.
        var nationalCodeParameter = nationalCode != null ?
            new ObjectParameter("NationalCode", nationalCode) :
            new ObjectParameter("NationalCode", typeof(string));
    
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));

        // The generic overload maps each result row onto SP_EMR_GeneralActionReport_Result by
        // column name. The query runs here, but the rows are read only as the returned
        // ObjectResult is enumerated.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GeneralActionReport_Result>("SP_EMR_GeneralActionReport", admissionIdParameter, nationalCodeParameter, doctorIdParameter);
    }

    /// <summary>
    /// Fetches the physiotherapy rows for one admission, keyed by AdmissionId.
    /// </summary>
    public virtual ObjectResult<SP_EMR_Get_Physiotherapy_Result> SP_EMR_Get_Physiotherapy(Nullable<int> admissionId)
    {
        // With an admission id of 15 this yields ObjectParameter("AdmissionId", 15). With null it
        // yields an int-typed parameter whose value is a database null.
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        // The procedure name string must match the function import name in the model exactly, or
        // ExecuteFunction fails at run time.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_Get_Physiotherapy_Result>("SP_EMR_Get_Physiotherapy", admissionIdParameter);
    }

    /// <summary>
    /// Same single-admission shape as the physiotherapy lookup, mapping rows onto
    /// SP_EMR_GetAbuseHistory_Result.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetAbuseHistory_Result> SP_EMR_GetAbuseHistory(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetAbuseHistory_Result>("SP_EMR_GetAbuseHistory", admissionIdParameter);
    }

    /// <summary>
    /// Returns the adverse-reaction rows for the given admission. Passing null sends a database
    /// null for AdmissionId.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetAdverseReaction_Result> SP_EMR_GetAdverseReaction(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetAdverseReaction_Result>("SP_EMR_GetAdverseReaction", admissionIdParameter);
    }

    /// <summary>
    /// Takes a doctor id and an admission id. The two are sent under the names DoctorId and
    /// AdmisionId.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetAllSepasCodeFaverate_Result> SP_EMR_GetAllSepasCodeFaverate(Nullable<int> doctorId, Nullable<int> admisionId)
    {
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));
    
        // The parameter name "AdmisionId" must match the name declared for this import, so it is
        // kept exactly as written here, unlike the "AdmissionId" used by the single-admission
        // lookups.
        var admisionIdParameter = admisionId.HasValue ?
            new ObjectParameter("AdmisionId", admisionId) :
            new ObjectParameter("AdmisionId", typeof(int));

        // Doctor id is passed first and admission id second, which is the order of the parameter
        // array given to ExecuteFunction.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetAllSepasCodeFaverate_Result>("SP_EMR_GetAllSepasCodeFaverate", doctorIdParameter, admisionIdParameter);
    }

    /// <summary>
    /// Blood-pressure rows for one admission, mapped onto SP_EMR_GetBloodPressure_Result.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetBloodPressure_Result> SP_EMR_GetBloodPressure(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetBloodPressure_Result>("SP_EMR_GetBloodPressure", admissionIdParameter);
    }

    /// <summary>
    /// Chief-complaint rows for one admission, built the same way as the other AdmissionId-only
    /// lookups.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetChiefComplaint_Result> SP_EMR_GetChiefComplaint(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetChiefComplaint_Result>("SP_EMR_GetChiefComplaint", admissionIdParameter);
    }

    /// <summary>
    /// General clinical-finding rows for an admission. The ObjectResult must be copied into a list
    /// if the rows are needed more than once.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetClinicalFindingGeneral_Result> SP_EMR_GetClinicalFindingGeneral(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetClinicalFindingGeneral_Result>("SP_EMR_GetClinicalFindingGeneral", admissionIdParameter);
    }

    /// <summary>
    /// Death-detail rows for an admission. If the procedure returns no rows, the result enumerates
    /// as empty rather than null.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDeathDetail_Result> SP_EMR_GetDeathDetail(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDeathDetail_Result>("SP_EMR_GetDeathDetail", admissionIdParameter);
    }

    /// <summary>
    /// Diagnosis rows for one admission, keyed by AdmissionId.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDiagnosis_Result> SP_EMR_GetDiagnosis(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDiagnosis_Result>("SP_EMR_GetDiagnosis", admissionIdParameter);
    }

    /// <summary>
    /// This lookup is keyed by a long and not an int admission id, so its parameter is long-typed.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDietMealHistory_Result> SP_EMR_GetDietMealHistory(Nullable<long> id)
    {
        // The null branch declares typeof(long) so that the typed null matches the long parameter.
        // The parameter is named "id" in lower case.
        var idParameter = id.HasValue ?
            new ObjectParameter("id", id) :
            new ObjectParameter("id", typeof(long));

        // Rows come back mapped onto SP_EMR_GetDietMealHistory_Result.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDietMealHistory_Result>("SP_EMR_GetDietMealHistory", idParameter);
    }

    /// <summary>
    /// Admission rows for one admission id, mapped onto SP_EMR_GetDoctorAdmission_Result.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDoctorAdmission_Result> SP_EMR_GetDoctorAdmission(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDoctorAdmission_Result>("SP_EMR_GetDoctorAdmission", admissionIdParameter);
    }

    /// <summary>
    /// Insurance rows taken by doctor and admission. The name casing "Sp_Emr_" must match the
    /// import exactly.
    /// </summary>
    public virtual ObjectResult<Sp_Emr_GetDoctorInsurance_Result> Sp_Emr_GetDoctorInsurance(Nullable<int> doctorId, Nullable<int> admisionId)
    {
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));
    
        // Uses the same "AdmisionId" parameter name as the favourite-code lookup, so both methods
        // must stay consistent with their import declarations.
        var admisionIdParameter = admisionId.HasValue ?
            new ObjectParameter("AdmisionId", admisionId) :
            new ObjectParameter("AdmisionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Emr_GetDoctorInsurance_Result>("Sp_Emr_GetDoctorInsurance", doctorIdParameter, admisionIdParameter);
    }

    /// <summary>
    /// Takes a type, page size, search text and user id. It returns an int rather than rows.
    /// </summary>
    public virtual int SP_EMR_GetDrugGroup(Nullable<int> type, Nullable<int> pageSize, string search, Nullable<int> userId)
    {
        var typeParameter = type.HasValue ?
            new ObjectParameter("Type", type) :
            new ObjectParameter("Type", typeof(int));
    
        var pageSizeParameter = pageSize.HasValue ?
            new ObjectParameter("PageSize", pageSize) :
            new ObjectParameter("PageSize", typeof(int));
    
        // A null search string is sent as a database null. An empty string is sent as an empty
        // value, and the procedure may treat the two differently.
        var searchParameter = search != null ?
            new ObjectParameter("search", search) :
            new ObjectParameter("search", typeof(string));
    
        var userIdParameter = userId.HasValue ?
            new ObjectParameter("UserId", userId) :
            new ObjectParameter("UserId", typeof(int));

        // The non-generic overload is used, so the return value is the affected-row count reported
        // by ExecuteFunction, not any rows the procedure selects.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("SP_EMR_GetDrugGroup", typeParameter, pageSizeParameter, searchParameter, userIdParameter);
    }

    /// <summary>
    /// Drug-history rows for an admission.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDrugHistory_Result> SP_EMR_GetDrugHistory(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDrugHistory_Result>("SP_EMR_GetDrugHistory", admissionIdParameter);
    }

    /// <summary>
    /// Drug-treatment rows for an admission, keyed the same way as the drug-history lookup.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetDrugTreatment_Result> SP_EMR_GetDrugTreatment(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetDrugTreatment_Result>("SP_EMR_GetDrugTreatment", admissionIdParameter);
    }

    /// <summary>
    /// Dentistry rows for one admission, mapped onto SP_EMR_GetemrDentistry_Result.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetemrDentistry_Result> SP_EMR_GetemrDentistry(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetemrDentistry_Result>("SP_EMR_GetemrDentistry", admissionIdParameter);
    }

    /// <summary>
    /// Medication-prescription rows for one admission. Single rows of a prescription are fetched
    /// separately by prescription id further down.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetemrMedicationPrescriptions_Result> SP_EMR_GetemrMedicationPrescriptions(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetemrMedicationPrescriptions_Result>("SP_EMR_GetemrMedicationPrescriptions", admissionIdParameter);
    }

    /// <summary>
    /// Family-history rows for one admission.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetFamilyHistory_Result> SP_EMR_GetFamilyHistory(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetFamilyHistory_Result>("SP_EMR_GetFamilyHistory", admissionIdParameter);
    }

    /// <summary>
    /// Follow-up plan lookup with the same three filters as the general action report. Each filter
    /// is independently nullable.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetFollowupPlan_Result> SP_EMR_GetFollowupPlan(Nullable<int> admissionId, string nationalCode, Nullable<int> doctorId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));
    
        var nationalCodeParameter = nationalCode != null ?
            new ObjectParameter("NationalCode", nationalCode) :
            new ObjectParameter("NationalCode", typeof(string));
    
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));

        // The three parameters go in the order admission, national code, doctor.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetFollowupPlan_Result>("SP_EMR_GetFollowupPlan", admissionIdParameter, nationalCodeParameter, doctorIdParameter);
    }

    /// <summary>
    /// Takes no arguments, so no parameters are built.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetFoodType_Result> SP_EMR_GetFoodType()
    {
        // Calls ExecuteFunction with only the function name, and every SP_EMR_GetFoodType_Result
        // row the procedure returns is mapped.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetFoodType_Result>("SP_EMR_GetFoodType");
    }

    /// <summary>
    /// Height, weight, hip and waist rows for one admission.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetHeightWeightHipWaist_Result> SP_EMR_GetHeightWeightHipWaist(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetHeightWeightHipWaist_Result>("SP_EMR_GetHeightWeightHipWaist", admissionIdParameter);
    }

    /// <summary>
    /// Prescription history by doctor and admission. This one uses the "AdmissionId" spelling,
    /// unlike the insurance and favourite-code lookups.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetHistoryPrescription_Result> SP_EMR_GetHistoryPrescription(Nullable<int> doctorId, Nullable<int> admissionId)
    {
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));
    
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        // Doctor id comes first in the parameter array, followed by admission id.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetHistoryPrescription_Result>("SP_EMR_GetHistoryPrescription", doctorIdParameter, admissionIdParameter);
    }

    /// <summary>
    /// Hospital configuration looked up by user id rather than by admission.
    /// </summary>
    public virtual ObjectResult<Sp_Emr_GetHospitalConfigByUserId_Result> Sp_Emr_GetHospitalConfigByUserId(Nullable<int> userId)
    {
        var userIdParameter = userId.HasValue ?
            new ObjectParameter("UserId", userId) :
            new ObjectParameter("UserId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_Emr_GetHospitalConfigByUserId_Result>("Sp_Emr_GetHospitalConfigByUserId", userIdParameter);
    }

    /// <summary>
    /// Imaging-prescription rows for an admission. The rows of one prescription are fetched with
    /// the row lookup below.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetImagingPrescription_Result> SP_EMR_GetImagingPrescription(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetImagingPrescription_Result>("SP_EMR_GetImagingPrescription", admissionIdParameter);
    }

    /// <summary>
    /// Keyed by PrescriptionId, so the caller supplies an id taken from a prescription result, not
    /// an admission id.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetImagingPrescriptionRow_Result> SP_EMR_GetImagingPrescriptionRow(Nullable<int> prescriptionId)
    {
        var prescriptionIdParameter = prescriptionId.HasValue ?
            new ObjectParameter("PrescriptionId", prescriptionId) :
            new ObjectParameter("PrescriptionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetImagingPrescriptionRow_Result>("SP_EMR_GetImagingPrescriptionRow", prescriptionIdParameter);
    }

    /// <summary>
    /// Unlike the other lookups, this one maps a single result column directly onto string, so each
    /// returned row yields one string.
    /// </summary>
    public virtual ObjectResult<string> SP_EMR_GetInsuranceType(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        // If the procedure returns several rows, each becomes one string in the ObjectResult, and
        // the caller decides which one to use.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<string>("SP_EMR_GetInsuranceType", admissionIdParameter);
    }

    /// <summary>
    /// Keyed by user id, sent under the lower-case name "userId".
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetKids_Result> SP_EMR_GetKids(Nullable<int> userId)
    {
        // The lower-case "userId" must match this import's parameter name exactly, unlike the
        // "UserId" used by the hospital-config lookup.
        var userIdParameter = userId.HasValue ?
            new ObjectParameter("userId", userId) :
            new ObjectParameter("userId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetKids_Result>("SP_EMR_GetKids", userIdParameter);
    }

    /// <summary>
    /// Takes the same "userId" parameter as SP_EMR_GetKids but maps rows onto
    /// SP_EMR_GetKidsInfo_Result.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetKidsInfo_Result> SP_EMR_GetKidsInfo(Nullable<int> userId)
    {
        var userIdParameter = userId.HasValue ?
            new ObjectParameter("userId", userId) :
            new ObjectParameter("userId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetKidsInfo_Result>("SP_EMR_GetKidsInfo", userIdParameter);
    }

    /// <summary>
    /// Medication prescription rows for one prescription id, the counterpart of the imaging row
    /// lookup.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetMedicationPrescriptionRow_Result> SP_EMR_GetMedicationPrescriptionRow(Nullable<int> prescriptionId)
    {
        var prescriptionIdParameter = prescriptionId.HasValue ?
            new ObjectParameter("PrescriptionId", prescriptionId) :
            new ObjectParameter("PrescriptionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetMedicationPrescriptionRow_Result>("SP_EMR_GetMedicationPrescriptionRow", prescriptionIdParameter);
    }

    /// <summary>
    /// Obstetric history with the admission, national code and doctor filters, built the same way
    /// as the follow-up plan lookup.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetObstetricHistory_Result> SP_EMR_GetObstetricHistory(Nullable<int> admissionId, string nationalCode, Nullable<int> doctorId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));
    
        var nationalCodeParameter = nationalCode != null ?
            new ObjectParameter("NationalCode", nationalCode) :
            new ObjectParameter("NationalCode", typeof(string));
    
        var doctorIdParameter = doctorId.HasValue ?
            new ObjectParameter("DoctorId", doctorId) :
            new ObjectParameter("DoctorId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetObstetricHistory_Result>("SP_EMR_GetObstetricHistory", admissionIdParameter, nationalCodeParameter, doctorIdParameter);
    }

    /// <summary>
    /// Past medical history rows for one admission.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetPastMedicalHistory_Result> SP_EMR_GetPastMedicalHistory(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetPastMedicalHistory_Result>("SP_EMR_GetPastMedicalHistory", admissionIdParameter);
    }

    /// <summary>
    /// Prescription file rows for one admission, keyed by AdmissionId.
    /// </summary>
    public virtual ObjectResult<SP_EMR_GetPrescriptionFile_Result> SP_EMR_GetPrescriptionFile(Nullable<int> admissionId)
    {
        var admissionIdParameter = admissionId.HasValue ?
            new ObjectParameter("AdmissionId", admissionId) :
            new ObjectParameter("AdmissionId", typeof(int));

        // All these methods share only the context's connection, so a result should be fully read
        // before the context is disposed.
        return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<SP_EMR_GetPrescriptionFile_Result>("SP_EMR_GetPrescriptionFile", admissionIdParameter);
    }
}
}
