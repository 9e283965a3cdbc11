/*
 * Exposes the health database through an Entity Framework 6 context built database-first: the
 * constructor binds to a configured connection string, and the mapping is read from the model
 * metadata that string names rather than built in code. Each DbSet property gives LINQ access to
 * one mapped entity set, and changes tracked through them are written by SaveChanges on this same
 * instance. The remaining methods wrap functions imported into the model: two composable functions
 * that return IQueryable, and several stored procedures run at once through the underlying
 * ObjectContext. Every wrapper turns its arguments into named ObjectParameter values and sends a
 * missing value as a typed database null.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity;
    using System.Data.Entity.Infrastructure;
    using System.Data.Entity.Core.Objects;
    using System.Linq;

    public partial class HealthEntities : DbContext
    {
        /// <summary>
        /// Passing "name=HealthEntities" makes the base class look the connection string up by that
        /// name in the application configuration; if no entry with that name exists, creating the
        /// context fails instead of falling back to a default database. The entry is expected to
        /// carry model metadata, which is what lets the mapping come from the model instead of
        /// OnModelCreating.
        /// </summary>
        public HealthEntities()
            : base("name=HealthEntities")
        {
        }

        /// <summary>
        /// Entity Framework calls this only when it has to build the model from code, which happens
        /// when the connection string carries no model metadata.
        /// </summary>
        protected override void OnModelCreating(DbModelBuilder modelBuilder)
        {
            // Throwing here stops Entity Framework from inferring a Code First model from the
            // entity classes, which would not match the mapped tables. A misconfigured connection
            // string therefore shows up as this exception on first use of the context.
            throw new UnintentionalCodeFirstException();
        }

        /// <summary>
        /// The entity sets are virtual so a subclass or test double can replace them. The property
        /// name is what callers use in LINQ, while the table each set maps to comes from the model
        /// metadata, not from the name. Queries against these sets run only when enumerated, and by
        /// default the objects they return are tracked by this context until it is disposed.
        /// </summary>
        public virtual DbSet<emrAbuseHistory> emrAbuseHistories { get; set; }
        public virtual DbSet<emrActivityType> emrActivityTypes { get; set; }
        public virtual DbSet<emrAdmission> emrAdmissions { get; set; }
        public virtual DbSet<emrAdmissionType> emrAdmissionTypes { get; set; }
        public virtual DbSet<emrAdverseReaction> emrAdverseReactions { get; set; }
        public virtual DbSet<emrBloodPressure> emrBloodPressures { get; set; }
        public virtual DbSet<emrChiefComplaint> emrChiefComplaints { get; set; }
        public virtual DbSet<emrClinicalFindingGeneral> emrClinicalFindingGenerals { get; set; }
        public virtual DbSet<emrDeathDetail> emrDeathDetails { get; set; }
        public virtual DbSet<emrDentistry> emrDentistries { get; set; }
        public virtual DbSet<emrDentistryRow> emrDentistryRows { get; set; }
        public virtual DbSet<emrDiagnosi> emrDiagnosis { get; set; }
        public virtual DbSet<emrDietMeal> emrDietMeals { get; set; }
        public virtual DbSet<emrDietPatten> emrDietPattens { get; set; }
        public virtual DbSet<emrDietType> emrDietTypes { get; set; }
        public virtual DbSet<emrDrugHistory> emrDrugHistories { get; set; }
        public virtual DbSet<emrDrugTreatmentReport> emrDrugTreatmentReports { get; set; }
        public virtual DbSet<emrExamResult> emrExamResults { get; set; }
        public virtual DbSet<emrExamType> emrExamTypes { get; set; }
        public virtual DbSet<emrFamilyHistory> emrFamilyHistories { get; set; }
        public virtual DbSet<emrFollowupPlan> emrFollowupPlans { get; set; }
        public virtual DbSet<emrFoodCategory> emrFoodCategories { get; set; }
        public virtual DbSet<emrFoodMoisture> emrFoodMoistures { get; set; }
        public virtual DbSet<emrFoodNature> emrFoodNatures { get; set; }
        public virtual DbSet<emrFoodType> emrFoodTypes { get; set; }
        public virtual DbSet<emrGeneralActionReport> emrGeneralActionReports { get; set; }
        public virtual DbSet<emrHeightWeightHipWaist> emrHeightWeightHipWaists { get; set; }
        public virtual DbSet<emrImagingPrescription> emrImagingPrescriptions { get; set; }
        public virtual DbSet<emrImagingPrescriptionRow> emrImagingPrescriptionRows { get; set; }
        public virtual DbSet<emrInsurance> emrInsurances { get; set; }
        public virtual DbSet<emrKidsInfo> emrKidsInfoes { get; set; }
        public virtual DbSet<emrLabRequest> emrLabRequests { get; set; }
        public virtual DbSet<emrMealType> emrMealTypes { get; set; }
        public virtual DbSet<emrMedicationOrderedReport> emrMedicationOrderedReports { get; set; }
        public virtual DbSet<emrMedicationPrescription> emrMedicationPrescriptions { get; set; }
        public virtual DbSet<emrMedicationPrescriptionsIngredient> emrMedicationPrescriptionsIngredients { get; set; }
        public virtual DbSet<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows { get; set; }
        public virtual DbSet<emrObstetricHistory> emrObstetricHistories { get; set; }
        public virtual DbSet<emrPastMedicalHistory> emrPastMedicalHistories { get; set; }
        public virtual DbSet<emrPhysicalExam> emrPhysicalExams { get; set; }
        public virtual DbSet<emrPhysiotherapy> emrPhysiotherapies { get; set; }
        public virtual DbSet<emrPhysiotherapyRow> emrPhysiotherapyRows { get; set; }
        public virtual DbSet<emrPrescriptionFile> emrPrescriptionFiles { get; set; }
        public virtual DbSet<emrPulse> emrPulses { get; set; }
        public virtual DbSet<emrQuestion> emrQuestions { get; set; }
        public virtual DbSet<emrQuestionnaire> emrQuestionnaires { get; set; }
        public virtual DbSet<emrReferralInfo> emrReferralInfoes { get; set; }
        public virtual DbSet<emrSepasCodeFaverate> emrSepasCodeFaverates { get; set; }
        public virtual DbSet<emrSepasCodeFaverate_Code> emrSepasCodeFaverate_Code { get; set; }
        public virtual DbSet<emrSepasCodeFaverate_DrugTreatment> emrSepasCodeFaverate_DrugTreatment { get; set; }
        public virtual DbSet<emrSepasCodeFaverate_Physiotherapy> emrSepasCodeFaverate_Physiotherapy { get; set; }
        public virtual DbSet<emrSepasCodeFaverate_Request> emrSepasCodeFaverate_Request { get; set; }
        public virtual DbSet<emrSepasCodeFaverateType> emrSepasCodeFaverateTypes { get; set; }
        public virtual DbSet<emrServicePrescription> emrServicePrescriptions { get; set; }
        public virtual DbSet<emrServicePrescriptionRow> emrServicePrescriptionRows { get; set; }
        public virtual DbSet<emrSpecimenDetail> emrSpecimenDetails { get; set; }
        public virtual DbSet<emrTravelHistory> emrTravelHistories { get; set; }
        public virtual DbSet<emrUserDiet> emrUserDiets { get; set; }
        public virtual DbSet<emrUserSession> emrUserSessions { get; set; }
        public virtual DbSet<emrUserWorkout> emrUserWorkouts { get; set; }
        public virtual DbSet<emrUserWorkoutImage> emrUserWorkoutImages { get; set; }
        public virtual DbSet<emrVaccination> emrVaccinations { get; set; }
        public virtual DbSet<emrVitalSign> emrVitalSigns { get; set; }
        public virtual DbSet<emrWorkoutImage> emrWorkoutImages { get; set; }
        public virtual DbSet<emrWorkoutPlan> emrWorkoutPlans { get; set; }
        public virtual DbSet<resAppointmentLock> resAppointmentLocks { get; set; }
        public virtual DbSet<resAppointmentReserveStatu> resAppointmentReserveStatus { get; set; }
        public virtual DbSet<resBankingType> resBankingTypes { get; set; }
        public virtual DbSet<resClinicAttention> resClinicAttentions { get; set; }
        public virtual DbSet<resClinicBankAccount> resClinicBankAccounts { get; set; }
        public virtual DbSet<resClinicDoctor> resClinicDoctors { get; set; }
        public virtual DbSet<resClinicServiceType> resClinicServiceTypes { get; set; }
        public virtual DbSet<resClinicType> resClinicTypes { get; set; }
        public virtual DbSet<resDoctorAppointment> resDoctorAppointments { get; set; }
        public virtual DbSet<resDoctorAppointmentChangeLog> resDoctorAppointmentChangeLogs { get; set; }
        public virtual DbSet<resDoctorAttention> resDoctorAttentions { get; set; }
        public virtual DbSet<resDoctorWorkTime> resDoctorWorkTimes { get; set; }
        public virtual DbSet<resHospitalBankAccount> resHospitalBankAccounts { get; set; }
        public virtual DbSet<resHospitalBankingType> resHospitalBankingTypes { get; set; }
        public virtual DbSet<resInsurance> resInsurances { get; set; }
        public virtual DbSet<resReserveCancelation> resReserveCancelations { get; set; }
        public virtual DbSet<resReserveCost> resReserveCosts { get; set; }
        public virtual DbSet<resReserveCostChangeLog> resReserveCostChangeLogs { get; set; }
        public virtual DbSet<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
        public virtual DbSet<resReserveRescheduleLog> resReserveRescheduleLogs { get; set; }
        public virtual DbSet<resReserveType> resReserveTypes { get; set; }
        public virtual DbSet<resShift> resShifts { get; set; }
        public virtual DbSet<resWeekDay> resWeekDays { get; set; }
        public virtual DbSet<resWithdrawal> resWithdrawals { get; set; }
        public virtual DbSet<Sepas_BlackList> Sepas_BlackList { get; set; }
        public virtual DbSet<Sepas_Codding_System> Sepas_Codding_System { get; set; }
        public virtual DbSet<Sepas_Code> Sepas_Code { get; set; }
        public virtual DbSet<Sepas_HIS_Code> Sepas_HIS_Code { get; set; }
        public virtual DbSet<Sepas_Noskhe_Sent> Sepas_Noskhe_Sent { get; set; }
        public virtual DbSet<Sepas_Sent> Sepas_Sent { get; set; }
        public virtual DbSet<Sepas_SentType> Sepas_SentType { get; set; }
        public virtual DbSet<Sepas_T_Set_Appointments> Sepas_T_Set_Appointments { get; set; }
        public virtual DbSet<T_C_Tamin_service_type> T_C_Tamin_service_type { get; set; }
        public virtual DbSet<T_SMS_Ready_To_Send> T_SMS_Ready_To_Send { get; set; }
        public virtual DbSet<T_SMS_Sent_Archive> T_SMS_Sent_Archive { get; set; }
        public virtual DbSet<T_SMS_WebService_Setting> T_SMS_WebService_Setting { get; set; }
        public virtual DbSet<tblDiagnosi> tblDiagnosis { get; set; }
        public virtual DbSet<tblDoctor> tblDoctors { get; set; }
        public virtual DbSet<tblEfileDetail> tblEfileDetails { get; set; }
        public virtual DbSet<tblEFileDrug> tblEFileDrugs { get; set; }
        public virtual DbSet<tblEFileExamResult> tblEFileExamResults { get; set; }
        public virtual DbSet<tblEFileExamType> tblEFileExamTypes { get; set; }
        public virtual DbSet<tblEfilePatientAdmission> tblEfilePatientAdmissions { get; set; }
        public virtual DbSet<tblEfilePatientDischarge> tblEfilePatientDischarges { get; set; }
        public virtual DbSet<tblEfileSession> tblEfileSessions { get; set; }
        public virtual DbSet<tblEfileSubject> tblEfileSubjects { get; set; }
        public virtual DbSet<tblEFileSubjectType> tblEFileSubjectTypes { get; set; }
        public virtual DbSet<tblFAQ> tblFAQs { get; set; }
        public virtual DbSet<tblForm> tblForms { get; set; }
        public virtual DbSet<tblFormAdditionalQuery> tblFormAdditionalQueries { get; set; }
        public virtual DbSet<tblFormQuery> tblFormQueries { get; set; }
        public virtual DbSet<tblFormUserAdditionalQueryAnswer> tblFormUserAdditionalQueryAnswers { get; set; }
        public virtual DbSet<tblGroup> tblGroups { get; set; }
        public virtual DbSet<tblHISUser> tblHISUsers { get; set; }
        public virtual DbSet<tblHospital> tblHospitals { get; set; }
        public virtual DbSet<tblPayment> tblPayments { get; set; }
        public virtual DbSet<tblPaymentResult> tblPaymentResults { get; set; }
        public virtual DbSet<tblSepasCode> tblSepasCodes { get; set; }
        public virtual DbSet<tblSepasCodeDefualt> tblSepasCodeDefualts { get; set; }
        public virtual DbSet<tblSepasIcdFa> tblSepasIcdFas { get; set; }
        public virtual DbSet<tblSepasIdentifier> tblSepasIdentifiers { get; set; }
        public virtual DbSet<tblSepasOrdinal> tblSepasOrdinals { get; set; }
        public virtual DbSet<tblServiceType> tblServiceTypes { get; set; }
        public virtual DbSet<tblSpeciality> tblSpecialities { get; set; }
        public virtual DbSet<tblSpecialityLevel> tblSpecialityLevels { get; set; }
        public virtual DbSet<tblTest> tblTests { get; set; }
        public virtual DbSet<tblTestItem> tblTestItems { get; set; }
        public virtual DbSet<tblTestResult> tblTestResults { get; set; }
        public virtual DbSet<tblTextConst> tblTextConsts { get; set; }
        public virtual DbSet<tblTransaction> tblTransactions { get; set; }
        public virtual DbSet<tblTransactionType> tblTransactionTypes { get; set; }
        public virtual DbSet<tblUserAppVersion> tblUserAppVersions { get; set; }
        public virtual DbSet<tblUserBankAccount> tblUserBankAccounts { get; set; }
        public virtual DbSet<tblUserConsultantStatu> tblUserConsultantStatus { get; set; }
        public virtual DbSet<tblUserMessage> tblUserMessages { get; set; }
        public virtual DbSet<tblUserProfile> tblUserProfiles { get; set; }
        public virtual DbSet<tblUser> tblUsers { get; set; }
        public virtual DbSet<tblUserScore> tblUserScores { get; set; }
        public virtual DbSet<tblUserSecondaryProfile> tblUserSecondaryProfiles { get; set; }
        public virtual DbSet<tblUsersExtentedProfile> tblUsersExtentedProfiles { get; set; }
        public virtual DbSet<Sepas_T_Nobat_Doctor_Dates> Sepas_T_Nobat_Doctor_Dates { get; set; }
        public virtual DbSet<resCategory> resCategories { get; set; }
        public virtual DbSet<tblGallery> tblGalleries { get; set; }
        public virtual DbSet<tblGalleryImage> tblGalleryImages { get; set; }
        public virtual DbSet<tblDrug> tblDrugs { get; set; }
        public virtual DbSet<tblRole> tblRoles { get; set; }
        public virtual DbSet<tblPostDiagnosi> tblPostDiagnosis { get; set; }
        public virtual DbSet<tblPostDiagnosisExtend> tblPostDiagnosisExtends { get; set; }
        public virtual DbSet<tblPostDiagnosisParent> tblPostDiagnosisParents { get; set; }
        public virtual DbSet<tblEfileDiagnosi> tblEfileDiagnosis { get; set; }
        public virtual DbSet<tblPostSectionDiagnosi> tblPostSectionDiagnosis { get; set; }
        public virtual DbSet<tblReserveServiceType> tblReserveServiceTypes { get; set; }
        public virtual DbSet<tblPostDiagnosisPatient> tblPostDiagnosisPatients { get; set; }
        public virtual DbSet<tblPostDiagnosisSepa> tblPostDiagnosisSepas { get; set; }
        public virtual DbSet<regClinic> regClinics { get; set; }
        public virtual DbSet<resClinic> resClinics { get; set; }
        public virtual DbSet<tblEFileDicom> tblEFileDicoms { get; set; }
    
        /// <summary>
        /// The attribute ties this method to the function of the same name in the HealthEntities
        /// model namespace. A call placed inside a LINQ to Entities query is then translated into
        /// that store function instead of running this body, so both strings must match the model
        /// exactly or translation fails.
        /// </summary>
        [DbFunction("HealthEntities", "GetDoctorHolidays")]
        public virtual IQueryable<GetDoctorHolidays_Result> GetDoctorHolidays(Nullable<int> clinicId, Nullable<int> doctorId)
        {
            // A null clinicId becomes a parameter declared only by its type, so the function
            // receives a typed int null. For example GetDoctorHolidays(5, null) sends ClinicId = 5
            // and DoctorId as an int null.
            var clinicIdParameter = clinicId.HasValue ?
                new ObjectParameter("ClinicId", clinicId) :
                new ObjectParameter("ClinicId", typeof(int));
    
            var doctorIdParameter = doctorId.HasValue ?
                new ObjectParameter("DoctorId", doctorId) :
                new ObjectParameter("DoctorId", typeof(int));
    
            // CreateQuery builds an Entity SQL expression that calls the model function with the
            // two named parameters; the names after @ must equal the ObjectParameter names above.
            // Nothing runs here: the returned IQueryable executes when enumerated and can first be
            // filtered, sorted or joined, with those operators folded into the same database
            // query.
            return ((IObjectContextAdapter)this).ObjectContext.CreateQuery<GetDoctorHolidays_Result>("[HealthEntities].[GetDoctorHolidays](@ClinicId, @DoctorId)", clinicIdParameter, doctorIdParameter);
        }
    
        /// <summary>
        /// Like GetDoctorHolidays, this is a composable function mapped by name in the model,
        /// usable inside LINQ queries as well as called directly.
        /// </summary>
        [DbFunction("HealthEntities", "Split")]
        public virtual IQueryable<Split_Result> Split(string rowData, string splitOn)
        {
            // Both string arguments follow the same null rule: a null string is sent as a typed
            // string null instead of being replaced by an empty string, so the function can tell
            // the two apart.
            var rowDataParameter = rowData != null ?
                new ObjectParameter("RowData", rowData) :
                new ObjectParameter("RowData", typeof(string));
    
            var splitOnParameter = splitOn != null ?
                new ObjectParameter("SplitOn", splitOn) :
                new ObjectParameter("SplitOn", typeof(string));
    
            // The returned query is deferred, and each enumeration sends the call again. The
            // parameter names must match the @RowData and @SplitOn placeholders in the expression.
            return ((IObjectContextAdapter)this).ObjectContext.CreateQuery<Split_Result>("[HealthEntities].[Split](@RowData, @SplitOn)", rowDataParameter, splitOnParameter);
        }
    
        /// <summary>
        /// Unlike the two composable functions, this wraps a stored procedure import.
        /// ExecuteFunction runs it immediately, and the returned ObjectResult streams the rows, can
        /// be enumerated only once and cannot be composed with further LINQ operators on the
        /// server.
        /// </summary>
        public virtual ObjectResult<Get_emrDentistryRow_Result> Get_emrDentistryRow(Nullable<int> id)
        {
            // A null id is sent as an int null, so what happens for a missing id depends entirely
            // on the procedure's own handling.
            var idParameter = id.HasValue ?
                new ObjectParameter("Id", id) :
                new ObjectParameter("Id", typeof(int));
    
            // The first argument names the function import in the model, not the database
            // procedure directly. The model maps the import to the procedure and maps its result
            // columns to the properties of Get_emrDentistryRow_Result.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Get_emrDentistryRow_Result>("Get_emrDentistryRow", idParameter);
        }
    
        /// <summary>
        /// Same pattern as Get_emrDentistryRow: one optional int id, immediate execution, and a
        /// single-pass ObjectResult mapped through the function import of the same name.
        /// </summary>
        public virtual ObjectResult<Get_emrPhysiotherapyRow_Result> Get_emrPhysiotherapyRow(Nullable<int> id)
        {
            var idParameter = id.HasValue ?
                new ObjectParameter("Id", id) :
                new ObjectParameter("Id", typeof(int));
    
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Get_emrPhysiotherapyRow_Result>("Get_emrPhysiotherapyRow", idParameter);
        }
    
        /// <summary>
        /// The id here is a long, so its null case is declared with typeof(long) to match the
        /// parameter type the import declares.
        /// </summary>
        public virtual int Insert_Into_Darmangah_WebPatientInfo2(Nullable<long> id)
        {
            var idParameter = id.HasValue ?
                new ObjectParameter("Id", id) :
                new ObjectParameter("Id", typeof(long));
    
            // The non-generic ExecuteFunction returns no rows, only the integer row count the
            // database reports for the procedure's command. What that number holds depends on how
            // the procedure reports affected rows.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Insert_Into_Darmangah_WebPatientInfo2", idParameter);
        }
    
        /// <summary>
        /// Takes no parameters, so the procedure works only from what it reads in the database
        /// itself. The returned integer has the same row-count meaning as in
        /// Insert_Into_Darmangah_WebPatientInfo2.
        /// </summary>
        public virtual int Insert_Matab_Not_Transfer()
        {
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Insert_Matab_Not_Transfer");
        }
    
        /// <summary>
        /// The date range is passed as strings, not DateTime, so the caller must supply them in the
        /// text format the procedure expects; no validation or conversion happens on this side.
        /// </summary>
        public virtual ObjectResult<Sepas_Get_Last_Free_TQID_For_Patient_Result> Sepas_Get_Last_Free_TQID_For_Patient(Nullable<int> c_Pez, string fromDate, string toDate, string sh_Nezam)
        {
            // Each of the four parameters is built on its own: a null int becomes a typed int null
            // and each null string a typed string null, so any combination of missing filters can
            // be sent.
            var c_PezParameter = c_Pez.HasValue ?
                new ObjectParameter("C_Pez", c_Pez) :
                new ObjectParameter("C_Pez", typeof(int));
    
            var fromDateParameter = fromDate != null ?
                new ObjectParameter("FromDate", fromDate) :
                new ObjectParameter("FromDate", typeof(string));
    
            var toDateParameter = toDate != null ?
                new ObjectParameter("ToDate", toDate) :
                new ObjectParameter("ToDate", typeof(string));
    
            var sh_NezamParameter = sh_Nezam != null ?
                new ObjectParameter("Sh_Nezam", sh_Nezam) :
                new ObjectParameter("Sh_Nezam", typeof(string));
    
            // The ObjectParameter names must match the function import's parameter names. Renaming
            // one in the model breaks the call at run time, not at compile time.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sepas_Get_Last_Free_TQID_For_Patient_Result>("Sepas_Get_Last_Free_TQID_For_Patient", c_PezParameter, fromDateParameter, toDateParameter, sh_NezamParameter);
        }
    
        /// <summary>
        /// forwardDays is passed through unchanged. The wrapper applies no default, so a null
        /// reaches the procedure as an int null.
        /// </summary>
        public virtual ObjectResult<Sepas_Get_Not_Synced_List_Result> Sepas_Get_Not_Synced_List(Nullable<int> forwardDays)
        {
            var forwardDaysParameter = forwardDays.HasValue ?
                new ObjectParameter("ForwardDays", forwardDays) :
                new ObjectParameter("ForwardDays", typeof(int));
    
            // Because the result is single-pass, callers that need to iterate it twice should
            // first copy it, for example with ToList.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sepas_Get_Not_Synced_List_Result>("Sepas_Get_Not_Synced_List", forwardDaysParameter);
        }
    
        /// <summary>
        /// Parameterless like Insert_Matab_Not_Transfer, but this procedure returns rows, so the
        /// call yields a single-pass ObjectResult instead of a row count.
        /// </summary>
        public virtual ObjectResult<Sepas_Get_Not_Synced_Nobat_List_Result> Sepas_Get_Not_Synced_Nobat_List()
        {
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sepas_Get_Not_Synced_Nobat_List_Result>("Sepas_Get_Not_Synced_Nobat_List");
        }
    
        /// <summary>
        /// Combines a string filter, an optional long appointment id and an optional int limit.
        /// Each null is sent as a typed null of its own kind.
        /// </summary>
        public virtual ObjectResult<Sepas_Get_Provider_Scheduling_List_For_Send_Result> Sepas_Get_Provider_Scheduling_List_For_Send(string sh_Nezam, Nullable<long> appointmentID, Nullable<int> top)
        {
            var sh_NezamParameter = sh_Nezam != null ?
                new ObjectParameter("Sh_Nezam", sh_Nezam) :
                new ObjectParameter("Sh_Nezam", typeof(string));
    
            var appointmentIDParameter = appointmentID.HasValue ?
                new ObjectParameter("AppointmentID", appointmentID) :
                new ObjectParameter("AppointmentID", typeof(long));
    
            // The parameter name "top" is lowercase and must stay that way to match the function
            // import. For example top = 10 sends 10, while null sends an int null.
            var topParameter = top.HasValue ?
                new ObjectParameter("top", top) :
                new ObjectParameter("top", typeof(int));
    
            // As with the other stored-procedure wrappers, the model's column mapping turns each
            // row into a Sepas_Get_Provider_Scheduling_List_For_Send_Result. Rows are read as the
            // result is enumerated.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction<Sepas_Get_Provider_Scheduling_List_For_Send_Result>("Sepas_Get_Provider_Scheduling_List_For_Send", sh_NezamParameter, appointmentIDParameter, topParameter);
        }
    }
}
