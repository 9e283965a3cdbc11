/*
 * Exposes database stored procedures as typed methods on the HealthEntities context. The methods
 * cover patient records, posts and categories, hospital messages, provinces and questions. Every
 * method follows one pattern. It wraps each argument in a named ObjectParameter, or in a typed
 * parameter with no value when the argument is null. It then passes the procedure name and those
 * parameters to the underlying ObjectContext's ExecuteFunction and returns the ObjectResult. The
 * methods share no state beyond the context itself, so they can be called in any order, and the
 * context must stay undisposed until their results have been read.
 */
using System;
using System.Data.Entity;
using System.Data.Entity.Infrastructure;

namespace SellaLio.Model.Entities
{
    public partial class HealthEntities : DbContext
    {
        /// <summary>
        /// Runs Sp_GetPatientExamResults with three integer filters and returns its rows as
        /// Sp_GetPatientExamResults_Result objects. The method is virtual, so a subclass of the
        /// context can override it, for example to return prepared rows without touching a
        /// database. Trace: Sp_GetPatientExamResults(5, null, 2) sends UserId = 5, ClinicId as an
        /// int parameter with no value, and TypeId = 2.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientExamResults_Result> Sp_GetPatientExamResults(Nullable<int> userId, Nullable<int> clinicId, Nullable<int> typeId)
        {
            // A null argument still produces a parameter with the right name and type; only its
            // value is left unset, so the procedure gets a database null instead of losing the
            // parameter. Passing 0 is different: HasValue is true, so 0 is sent as a real value.
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            // ExecuteFunction binds parameters by name, so the string "ClinicId" must match the
            // parameter name on the function import. The position of the parameter in the call
            // does not decide the binding.
            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            // TypeId is the only extra filter among the patient readers; every other patient
            // method here takes just UserId and ClinicId.
            var typeIdParameter = typeId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("TypeId", typeId) : new System.Data.Entity.Core.Objects.ObjectParameter("TypeId", typeof(int));

            // DbContext implements IObjectContextAdapter explicitly, so this cast is needed to
            // reach the ObjectContext that offers ExecuteFunction. The first string names the
            // function import in the model, not a C# member: renaming the method changes nothing,
            // but renaming this string changes which procedure runs. The returned ObjectResult can
            // be enumerated only once, so a caller that needs the rows twice should copy them
            // first, for example with ToList.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientExamResults_Result>("Sp_GetPatientExamResults", userIdParameter, clinicIdParameter, typeIdParameter);
        }

        /// <summary>
        /// This has the same shape as the exam-results reader but drops the type filter, so
        /// Sp_GetPatientFamilyHistory gets exactly two parameters.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientFamilyHistory_Result> Sp_GetPatientFamilyHistory(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientFamilyHistory_Result>("Sp_GetPatientFamilyHistory", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Calling this with both arguments null sends two parameters with no values. What comes
        /// back in that case depends entirely on how the procedure treats nulls, since nothing here
        /// checks or rejects them.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientFollowupPlans_Result> Sp_GetPatientFollowupPlans(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientFollowupPlans_Result>("Sp_GetPatientFollowupPlans", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Rows are materialized into Sp_GetPatientGeneralActionReports_Result, so the columns the
        /// procedure returns must line up with that type's mapping, or the rows cannot be read.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientGeneralActionReports_Result> Sp_GetPatientGeneralActionReports(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientGeneralActionReports_Result>("Sp_GetPatientGeneralActionReports", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Each call runs the procedure again and nothing is cached between calls, so two calls
        /// with the same ids query the database twice.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientImagingPrescriptions_Result> Sp_GetPatientImagingPrescriptions(Nullable<int> userId, Nullable<int> clinicId)
        {
            // When userId has a value, the boxed Nullable<int> becomes a plain boxed int. The
            // parameter's inferred type is therefore int, which matches the typeof(int) used in
            // the null branch.
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientImagingPrescriptions_Result>("Sp_GetPatientImagingPrescriptions", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// The result is returned unread, so no row has been materialized when this method returns;
        /// rows are built as the caller enumerates the ObjectResult.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientMedicationOrderedReports_Result> Sp_GetPatientMedicationOrderedReports(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientMedicationOrderedReports_Result>("Sp_GetPatientMedicationOrderedReports", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// An ObjectResult keeps its underlying data reader in use until enumeration finishes or
        /// the result is disposed. Reading it promptly or disposing it frees the connection for the
        /// next command on this context.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientMedicationPrescriptions_Result> Sp_GetPatientMedicationPrescriptions(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientMedicationPrescriptions_Result>("Sp_GetPatientMedicationPrescriptions", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Example: Sp_GetPatientPastMedicalHistory(12, 3) sends UserId = 12 and ClinicId = 3 and
        /// yields one result object per row. When the procedure returns zero rows, the caller gets
        /// an empty ObjectResult, not null.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientPastMedicalHistory_Result> Sp_GetPatientPastMedicalHistory(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientPastMedicalHistory_Result>("Sp_GetPatientPastMedicalHistory", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// The UserId and ClinicId pair is built the same way as in the other patient readers. A
        /// change to how nulls are sent would have to be repeated in each method, since no helper
        /// is shared.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientPhysicalExams_Result> Sp_GetPatientPhysicalExams(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientPhysicalExams_Result>("Sp_GetPatientPhysicalExams", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Only the procedure name and result type distinguish this method from the other
        /// two-filter patient readers; the argument handling is identical.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientPrescriptionFiles_Result> Sp_GetPatientPrescriptionFiles(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientPrescriptionFiles_Result>("Sp_GetPatientPrescriptionFiles", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Both arguments are forwarded without range checks, so zero or negative ids reach the
        /// procedure exactly as given.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientQuestionnaires_Result> Sp_GetPatientQuestionnaires(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientQuestionnaires_Result>("Sp_GetPatientQuestionnaires", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// The result type Sp_GetPatientReferralInfo_Result receives whatever columns the procedure
        /// returns for the given user and clinic; this method adds no filtering of its own.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientReferralInfo_Result> Sp_GetPatientReferralInfo(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientReferralInfo_Result>("Sp_GetPatientReferralInfo", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// The singular name aside, this returns a sequence like every other reader here, and it
        /// may hold zero, one or many rows.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientServicePrescription_Result> Sp_GetPatientServicePrescription(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientServicePrescription_Result>("Sp_GetPatientServicePrescription", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// If the context has been disposed, the call cannot reach ObjectContext, so this method
        /// must be called while the context is alive.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientTravelHistory_Result> Sp_GetPatientTravelHistory(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientTravelHistory_Result>("Sp_GetPatientTravelHistory", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// Both parameters are created fresh on every call, so concurrent callers do not share
        /// parameter objects. The context itself is still a single shared instance.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientVaccinations_Result> Sp_GetPatientVaccinations(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientVaccinations_Result>("Sp_GetPatientVaccinations", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// This is the last patient reader keyed by UserId and ClinicId; the methods after it take
        /// post, category, hospital, country, question or subject ids instead.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPatientWorkouts_Result> Sp_GetPatientWorkouts(Nullable<int> userId, Nullable<int> clinicId)
        {
            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            var clinicIdParameter = clinicId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", clinicId) : new System.Data.Entity.Core.Objects.ObjectParameter("ClinicId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPatientWorkouts_Result>("Sp_GetPatientWorkouts", userIdParameter, clinicIdParameter);
        }

        /// <summary>
        /// The post readers take one id named "postId", in lower camel case, unlike the patient
        /// readers' "UserId". Each string must match its own function import, so this casing should
        /// not be normalized without checking the model.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostCategoriesById_Result> Sp_GetPostCategoriesById(Nullable<int> postId)
        {
            // A null postId still creates the "postId" parameter, so the procedure is called with
            // a null id rather than failing here.
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostCategoriesById_Result>("Sp_GetPostCategoriesById", postIdParameter);
        }

        /// <summary>
        /// This takes the same argument as Sp_GetPostCategoriesById but calls a different procedure
        /// and returns a different result type, so the two are not interchangeable where they are
        /// used.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostCategoriesByPostId_Result> Sp_GetPostCategoriesByPostId(Nullable<int> postId)
        {
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostCategoriesByPostId_Result>("Sp_GetPostCategoriesByPostId", postIdParameter);
        }

        /// <summary>
        /// Comments for a post come back as Sp_GetPostCommentsById_Result rows, in whatever order
        /// the procedure produces them, because no sorting happens here.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostCommentsById_Result> Sp_GetPostCommentsById(Nullable<int> postId)
        {
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostCommentsById_Result>("Sp_GetPostCommentsById", postIdParameter);
        }

        /// <summary>
        /// This is keyed by a single post id but still returns a sequence. A caller wanting one row
        /// must pick it, for example with FirstOrDefault, which yields null when no row comes back.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostDetailsById_Result> Sp_GetPostDetailsById(Nullable<int> postId)
        {
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostDetailsById_Result>("Sp_GetPostDetailsById", postIdParameter);
        }

        /// <summary>
        /// The image rows for the post are returned unread, like the other readers, and can be
        /// enumerated only once.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostImagesById_Result> Sp_GetPostImagesById(Nullable<int> postId)
        {
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostImagesById_Result>("Sp_GetPostImagesById", postIdParameter);
        }

        /// <summary>
        /// Unlike the readers above, this returns scalar values: each row becomes a
        /// Nullable&lt;int&gt;, so a null column arrives as a null element. FirstOrDefault over an
        /// empty result also gives null, so a null alone cannot tell "no row" from "null value".
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Nullable<int>> Sp_GetPostRate(Nullable<int> postId)
        {
            var postIdParameter = postId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("postId", postId) : new System.Data.Entity.Core.Objects.ObjectParameter("postId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Nullable<int>>("Sp_GetPostRate", postIdParameter);
        }

        /// <summary>
        /// The category id is sent as "catId", the name shared by all category-keyed readers in
        /// this class.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostsByCategoryId_Result> Sp_GetPostsByCategoryId(Nullable<int> catId)
        {
            var catIdParameter = catId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("catId", catId) : new System.Data.Entity.Core.Objects.ObjectParameter("catId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostsByCategoryId_Result>("Sp_GetPostsByCategoryId", catIdParameter);
        }

        /// <summary>
        /// The two filters are independent: a null pageNumber sends an int parameter with no value,
        /// and any paging rule is applied by the procedure, not here.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostsByCategoryIdAndPageNumber_Result> Sp_GetPostsByCategoryIdAndPageNumber(Nullable<int> catId, Nullable<int> pageNumber)
        {
            var catIdParameter = catId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("catId", catId) : new System.Data.Entity.Core.Objects.ObjectParameter("catId", typeof(int));

            // pageNumber is not checked against a range, so 0 or a negative page number is passed
            // through unchanged.
            var pageNumberParameter = pageNumber.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("pageNumber", pageNumber) : new System.Data.Entity.Core.Objects.ObjectParameter("pageNumber", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostsByCategoryIdAndPageNumber_Result>("Sp_GetPostsByCategoryIdAndPageNumber", catIdParameter, pageNumberParameter);
        }

        /// <summary>
        /// This is the only method here with a string argument, so the null test is a reference
        /// check instead of HasValue, and the valueless parameter is typed as string. An empty
        /// string is not null and is sent as an empty string.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostsByCategoryNameAndPageNumber_Result> Sp_GetPostsByCategoryNameAndPageNumber(string catName, Nullable<int> pageNumber)
        {
            // typeof(string) keeps the parameter typed as a string when catName is null, matching
            // the typed-null handling used for the integer arguments.
            var catNameParameter = catName != null ?
                new System.Data.Entity.Core.Objects.ObjectParameter("catName", catName) :
                new System.Data.Entity.Core.Objects.ObjectParameter("catName", typeof(string));

            var pageNumberParameter = pageNumber.HasValue ?
                new System.Data.Entity.Core.Objects.ObjectParameter("pageNumber", pageNumber) :
                new System.Data.Entity.Core.Objects.ObjectParameter("pageNumber", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostsByCategoryNameAndPageNumber_Result>("Sp_GetPostsByCategoryNameAndPageNumber", catNameParameter, pageNumberParameter);
        }

        /// <summary>
        /// This returns statistic rows for one category as Sp_GetPostStatisticByCategoryId_Result
        /// objects; the aggregation, if any, happens in the procedure.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPostStatisticByCategoryId_Result> Sp_GetPostStatisticByCategoryId(Nullable<int> catId)
        {
            var catIdParameter = catId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("catId", catId) : new System.Data.Entity.Core.Objects.ObjectParameter("catId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPostStatisticByCategoryId_Result>("Sp_GetPostStatisticByCategoryId", catIdParameter);
        }

        /// <summary>
        /// RowCount is passed through unchecked, so zero or a negative number reaches the procedure
        /// as given, and the number of rows returned is decided there.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPrivateMessagesByHospitalId_Result> Sp_GetPrivateMessagesByHospitalId(Nullable<int> hospitalId, Nullable<int> rowCount)
        {
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", typeof(int));

            var rowCountParameter = rowCount.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("RowCount", rowCount) : new System.Data.Entity.Core.Objects.ObjectParameter("RowCount", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPrivateMessagesByHospitalId_Result>("Sp_GetPrivateMessagesByHospitalId", hospitalIdParameter, rowCountParameter);
        }

        /// <summary>
        /// The C# arguments come hospital id first, then user id, which is the reverse of the
        /// patient readers' user-first order. Callers must follow this order, because both
        /// arguments are int? and a swap would still compile.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPrivateMessagesWithDiagnosis_Result> Sp_GetPrivateMessagesWithDiagnosis(Nullable<int> hospitalId, Nullable<int> userId)
        {
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", typeof(int));

            var userIdParameter = userId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("UserId", userId) : new System.Data.Entity.Core.Objects.ObjectParameter("UserId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPrivateMessagesWithDiagnosis_Result>("Sp_GetPrivateMessagesWithDiagnosis", hospitalIdParameter, userIdParameter);
        }

        /// <summary>
        /// Provinces are looked up by "CountryId", and a null country id is sent as a null int
        /// parameter rather than being rejected here.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetProvincesByCountryId_Result> Sp_GetProvincesByCountryId(Nullable<int> countryId)
        {
            var countryIdParameter = countryId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("CountryId", countryId) : new System.Data.Entity.Core.Objects.ObjectParameter("CountryId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetProvincesByCountryId_Result>("Sp_GetProvincesByCountryId", countryIdParameter);
        }

        /// <summary>
        /// This mirrors Sp_GetPrivateMessagesByHospitalId in both parameters; only the procedure
        /// name and the result type differ.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetPublicMessagesByHospitalId_Result> Sp_GetPublicMessagesByHospitalId(Nullable<int> hospitalId, Nullable<int> rowCount)
        {
            var hospitalIdParameter = hospitalId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", hospitalId) : new System.Data.Entity.Core.Objects.ObjectParameter("HospitalId", typeof(int));

            var rowCountParameter = rowCount.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("RowCount", rowCount) : new System.Data.Entity.Core.Objects.ObjectParameter("RowCount", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetPublicMessagesByHospitalId_Result>("Sp_GetPublicMessagesByHospitalId", hospitalIdParameter, rowCountParameter);
        }

        /// <summary>
        /// Comments are fetched per question through a single "QuestionId" parameter, which uses
        /// the same casing as the message and patient readers.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetQuestionComments_Result> Sp_GetQuestionComments(Nullable<int> questionId)
        {
            var questionIdParameter = questionId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("QuestionId", questionId) : new System.Data.Entity.Core.Objects.ObjectParameter("QuestionId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetQuestionComments_Result>("Sp_GetQuestionComments", questionIdParameter);
        }

        /// <summary>
        /// This is a scalar reader whose elements are Nullable&lt;long&gt;, although its key,
        /// SubjectId, is an int. A caller usually takes the first element and must handle null both
        /// for an empty result and for a null cost column.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Nullable<long>> Sp_GetQuestionCost(Nullable<int> subjectId)
        {
            var subjectIdParameter = subjectId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", subjectId) : new System.Data.Entity.Core.Objects.ObjectParameter("SubjectId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Nullable<long>>("Sp_GetQuestionCost", subjectIdParameter);
        }

        /// <summary>
        /// This reader takes the same QuestionId parameter as Sp_GetQuestionComments but runs a
        /// different procedure into its own result type, so the two results are not
        /// interchangeable.
        /// </summary>
        public virtual System.Data.Entity.Core.Objects.ObjectResult<Sp_GetQuestionMediationRequests_Result> Sp_GetQuestionMediationRequests(Nullable<int> questionId)
        {
            var questionIdParameter = questionId.HasValue ? new System.Data.Entity.Core.Objects.ObjectParameter("QuestionId", questionId) : new System.Data.Entity.Core.Objects.ObjectParameter("QuestionId", typeof(int));

            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sp_GetQuestionMediationRequests_Result>("Sp_GetQuestionMediationRequests", questionIdParameter);
        }
    }
}
