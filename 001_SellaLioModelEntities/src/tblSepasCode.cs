/*
 * Represents one coded term with its value, code, terminology id, type and flags, and is the
 * shared target that many record types refer back to. The constructor gives every one of its 79
 * collection properties a new empty HashSet, so a fresh object accepts added items without a null
 * check, though any setter can still replace a set. Types that appear under several suffixed
 * names, such as emrPulse with six sets, are held in separate collections, and adding an item to
 * one does not put it in the others. Apart from Id, every scalar column is a string or a nullable
 * value, so this class never requires them to be filled.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblSepasCode
    {
        /// <summary>
        /// Builds the object with every navigation set ready to use. Each HashSet uses its element
        /// type's own equality, so adding the same instance twice leaves one entry, and separate
        /// instances count as distinct unless that type overrides Equals.
        /// </summary>
        public tblSepasCode()
        {
            // emrAbuseHistories and emrAbuseHistories1 get two separate instances of the same
            // element type, and the numeric suffix is the only thing that tells the sets apart.
            this.emrAbuseHistories = new HashSet<emrAbuseHistory>();
            this.emrAbuseHistories1 = new HashSet<emrAbuseHistory>();
            // There are four adverse-reaction sets, the unsuffixed one plus suffixes 1 to 3. Every
            // assignment here must name a property declared below, or the class will not compile.
            this.emrAdverseReactions = new HashSet<emrAdverseReaction>();
            this.emrAdverseReactions1 = new HashSet<emrAdverseReaction>();
            this.emrAdverseReactions2 = new HashSet<emrAdverseReaction>();
            this.emrAdverseReactions3 = new HashSet<emrAdverseReaction>();
            // Blood pressure, chief complaint and general clinical finding items get one set each.
            // tblSepasOrdinal also declares its own emrClinicalFindingGenerals set, which is a
            // separate instance from this one.
            this.emrBloodPressures = new HashSet<emrBloodPressure>();
            this.emrChiefComplaints = new HashSet<emrChiefComplaint>();
            this.emrClinicalFindingGenerals = new HashSet<emrClinicalFindingGeneral>();
            // Death details follow the same pattern with four sets. Nothing keeps them in step, so
            // an item added to one set is absent from the other three.
            this.emrDeathDetails = new HashSet<emrDeathDetail>();
            this.emrDeathDetails1 = new HashSet<emrDeathDetail>();
            this.emrDeathDetails2 = new HashSet<emrDeathDetail>();
            this.emrDeathDetails3 = new HashSet<emrDeathDetail>();
            this.emrDentistryRows = new HashSet<emrDentistryRow>();
            // emrDiagnosis holds emrDiagnosi items. tblSepasOrdinal declares its own emrDiagnosis
            // set, which is a different instance from this one.
            this.emrDiagnosis = new HashSet<emrDiagnosi>();
            this.emrDiagnosis1 = new HashSet<emrDiagnosi>();
            this.emrDrugHistories = new HashSet<emrDrugHistory>();
            this.emrDrugHistories1 = new HashSet<emrDrugHistory>();
            this.emrDrugTreatmentReports = new HashSet<emrDrugTreatmentReport>();
            this.emrDrugTreatmentReports1 = new HashSet<emrDrugTreatmentReport>();
            this.emrFamilyHistories = new HashSet<emrFamilyHistory>();
            this.emrFamilyHistories1 = new HashSet<emrFamilyHistory>();
            this.emrFollowupPlans = new HashSet<emrFollowupPlan>();
            this.emrGeneralActionReports = new HashSet<emrGeneralActionReport>();
            this.emrGeneralActionReports1 = new HashSet<emrGeneralActionReport>();
            this.emrImagingPrescriptions = new HashSet<emrImagingPrescription>();
            this.emrImagingPrescriptions1 = new HashSet<emrImagingPrescription>();
            // Imaging prescription rows get four sets, which are separate from the two
            // emrImagingPrescription sets just above.
            this.emrImagingPrescriptionRows = new HashSet<emrImagingPrescriptionRow>();
            this.emrImagingPrescriptionRows1 = new HashSet<emrImagingPrescriptionRow>();
            this.emrImagingPrescriptionRows2 = new HashSet<emrImagingPrescriptionRow>();
            this.emrImagingPrescriptionRows3 = new HashSet<emrImagingPrescriptionRow>();
            // tblSepasIdentifier also creates its own emrInsurances set, and an emrInsurance
            // placed in one of these is not added to that class by this code.
            this.emrInsurances = new HashSet<emrInsurance>();
            this.emrInsurances1 = new HashSet<emrInsurance>();
            // Lab requests have a single set, as do past medical history, physiotherapy rows,
            // questions and vital signs.
            this.emrLabRequests = new HashSet<emrLabRequest>();
            this.emrMedicationOrderedReports = new HashSet<emrMedicationOrderedReport>();
            this.emrMedicationOrderedReports1 = new HashSet<emrMedicationOrderedReport>();
            this.emrMedicationOrderedReports2 = new HashSet<emrMedicationOrderedReport>();
            this.emrMedicationOrderedReports3 = new HashSet<emrMedicationOrderedReport>();
            this.emrMedicationPrescriptionsIngredients = new HashSet<emrMedicationPrescriptionsIngredient>();
            this.emrMedicationPrescriptionsIngredients1 = new HashSet<emrMedicationPrescriptionsIngredient>();
            // This is the largest group: ten sets of emrMedicationPrescriptionsRow, unsuffixed and
            // 1 through 9, each a fresh empty HashSet.
            this.emrMedicationPrescriptionsRows = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows1 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows2 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows3 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows4 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows5 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows6 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows7 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows8 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrMedicationPrescriptionsRows9 = new HashSet<emrMedicationPrescriptionsRow>();
            this.emrPastMedicalHistories = new HashSet<emrPastMedicalHistory>();
            this.emrPhysiotherapyRows = new HashSet<emrPhysiotherapyRow>();
            // There are six pulse sets, unsuffixed through 5, and like the other groups each one
            // is independent.
            this.emrPulses = new HashSet<emrPulse>();
            this.emrPulses1 = new HashSet<emrPulse>();
            this.emrPulses2 = new HashSet<emrPulse>();
            this.emrPulses3 = new HashSet<emrPulse>();
            this.emrPulses4 = new HashSet<emrPulse>();
            this.emrPulses5 = new HashSet<emrPulse>();
            this.emrQuestions = new HashSet<emrQuestion>();
            // This property has the same name as its element type, but it is a collection, not a
            // single reference.
            this.emrSepasCodeFaverate_Code = new HashSet<emrSepasCodeFaverate_Code>();
            this.emrServicePrescriptions = new HashSet<emrServicePrescription>();
            this.emrServicePrescriptions1 = new HashSet<emrServicePrescription>();
            this.emrServicePrescriptions2 = new HashSet<emrServicePrescription>();
            this.emrServicePrescriptions3 = new HashSet<emrServicePrescription>();
            // There are six service prescription row sets, apart from the four service
            // prescription sets just above.
            this.emrServicePrescriptionRows = new HashSet<emrServicePrescriptionRow>();
            this.emrServicePrescriptionRows1 = new HashSet<emrServicePrescriptionRow>();
            this.emrServicePrescriptionRows2 = new HashSet<emrServicePrescriptionRow>();
            this.emrServicePrescriptionRows3 = new HashSet<emrServicePrescriptionRow>();
            this.emrServicePrescriptionRows4 = new HashSet<emrServicePrescriptionRow>();
            this.emrServicePrescriptionRows5 = new HashSet<emrServicePrescriptionRow>();
            // Specimen details and vaccinations get three sets each: unsuffixed, 1 and 2.
            this.emrSpecimenDetails = new HashSet<emrSpecimenDetail>();
            this.emrSpecimenDetails1 = new HashSet<emrSpecimenDetail>();
            this.emrSpecimenDetails2 = new HashSet<emrSpecimenDetail>();
            this.emrVaccinations = new HashSet<emrVaccination>();
            this.emrVaccinations1 = new HashSet<emrVaccination>();
            this.emrVaccinations2 = new HashSet<emrVaccination>();
            this.emrVitalSigns = new HashSet<emrVitalSign>();
            // The last two sets hold tblSepasCodeDefualt and tblSepasOrdinal items, and each of
            // those classes declares a single tblSepasCode property pointing back to this type.
            this.tblSepasCodeDefualts = new HashSet<tblSepasCodeDefualt>();
            this.tblSepasOrdinals = new HashSet<tblSepasOrdinal>();
        }
    
        /// <summary>
        /// Id is the only non-nullable scalar here, and it reads 0 on a new object until it is
        /// assigned.
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Value, Code, TerminologyID and Type are plain strings that this class never checks for
        /// length or format, and any of them may be null.
        /// </summary>
        public string Value { get; set; }
        public string Code { get; set; }
        public string TerminologyID { get; set; }
        public string Type { get; set; }
        /// <summary>
        /// Priority may be null, which is not the same as 0, so sorting or comparing by it needs a
        /// rule for null values.
        /// </summary>
        public Nullable<int> Priority { get; set; }
        public string srvType { get; set; }
        public string parGrpCode { get; set; }
        /// <summary>
        /// isDeleted has three states. A test such as isDeleted == true treats null like false,
        /// while reading isDeleted.Value throws InvalidOperationException when it is null.
        /// </summary>
        public Nullable<bool> isDeleted { get; set; }
        public string srvBimSw { get; set; }
        public string wsSrvCode { get; set; }
        public string otherValue { get; set; }
        /// <summary>
        /// CreateDate may be null, so check HasValue or use GetValueOrDefault before reading the
        /// date.
        /// </summary>
        public Nullable<System.DateTime> CreateDate { get; set; }
        public string search { get; set; }
        public string GenericCode { get; set; }
    
        /// <summary>
        /// Every navigation set below is virtual, so a derived type may override its accessors, and
        /// the public setters allow replacing a set, even with null.
        /// </summary>
        public virtual ICollection<emrAbuseHistory> emrAbuseHistories { get; set; }
        public virtual ICollection<emrAbuseHistory> emrAbuseHistories1 { get; set; }
        public virtual ICollection<emrAdverseReaction> emrAdverseReactions { get; set; }
        public virtual ICollection<emrAdverseReaction> emrAdverseReactions1 { get; set; }
        public virtual ICollection<emrAdverseReaction> emrAdverseReactions2 { get; set; }
        public virtual ICollection<emrAdverseReaction> emrAdverseReactions3 { get; set; }
        public virtual ICollection<emrBloodPressure> emrBloodPressures { get; set; }
        public virtual ICollection<emrChiefComplaint> emrChiefComplaints { get; set; }
        public virtual ICollection<emrClinicalFindingGeneral> emrClinicalFindingGenerals { get; set; }
        public virtual ICollection<emrDeathDetail> emrDeathDetails { get; set; }
        public virtual ICollection<emrDeathDetail> emrDeathDetails1 { get; set; }
        public virtual ICollection<emrDeathDetail> emrDeathDetails2 { get; set; }
        public virtual ICollection<emrDeathDetail> emrDeathDetails3 { get; set; }
        public virtual ICollection<emrDentistryRow> emrDentistryRows { get; set; }
        /// <summary>
        /// These are two sets of emrDiagnosi. tblSepasOrdinal also has an emrDiagnosis set, and
        /// membership in one is not reflected in the other.
        /// </summary>
        public virtual ICollection<emrDiagnosi> emrDiagnosis { get; set; }
        public virtual ICollection<emrDiagnosi> emrDiagnosis1 { get; set; }
        public virtual ICollection<emrDrugHistory> emrDrugHistories { get; set; }
        public virtual ICollection<emrDrugHistory> emrDrugHistories1 { get; set; }
        public virtual ICollection<emrDrugTreatmentReport> emrDrugTreatmentReports { get; set; }
        public virtual ICollection<emrDrugTreatmentReport> emrDrugTreatmentReports1 { get; set; }
        public virtual ICollection<emrFamilyHistory> emrFamilyHistories { get; set; }
        public virtual ICollection<emrFamilyHistory> emrFamilyHistories1 { get; set; }
        public virtual ICollection<emrFollowupPlan> emrFollowupPlans { get; set; }
        public virtual ICollection<emrGeneralActionReport> emrGeneralActionReports { get; set; }
        public virtual ICollection<emrGeneralActionReport> emrGeneralActionReports1 { get; set; }
        public virtual ICollection<emrImagingPrescription> emrImagingPrescriptions { get; set; }
        public virtual ICollection<emrImagingPrescription> emrImagingPrescriptions1 { get; set; }
        public virtual ICollection<emrImagingPrescriptionRow> emrImagingPrescriptionRows { get; set; }
        public virtual ICollection<emrImagingPrescriptionRow> emrImagingPrescriptionRows1 { get; set; }
        public virtual ICollection<emrImagingPrescriptionRow> emrImagingPrescriptionRows2 { get; set; }
        public virtual ICollection<emrImagingPrescriptionRow> emrImagingPrescriptionRows3 { get; set; }
        public virtual ICollection<emrInsurance> emrInsurances { get; set; }
        public virtual ICollection<emrInsurance> emrInsurances1 { get; set; }
        public virtual ICollection<emrLabRequest> emrLabRequests { get; set; }
        public virtual ICollection<emrMedicationOrderedReport> emrMedicationOrderedReports { get; set; }
        public virtual ICollection<emrMedicationOrderedReport> emrMedicationOrderedReports1 { get; set; }
        public virtual ICollection<emrMedicationOrderedReport> emrMedicationOrderedReports2 { get; set; }
        public virtual ICollection<emrMedicationOrderedReport> emrMedicationOrderedReports3 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsIngredient> emrMedicationPrescriptionsIngredients { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsIngredient> emrMedicationPrescriptionsIngredients1 { get; set; }
        /// <summary>
        /// All ten of these sets share one element type. Code that needs every
        /// emrMedicationPrescriptionsRow reachable from this object must read all ten, since none
        /// of them is a view of another.
        /// </summary>
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows1 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows2 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows3 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows4 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows5 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows6 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows7 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows8 { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows9 { get; set; }
        public virtual ICollection<emrPastMedicalHistory> emrPastMedicalHistories { get; set; }
        public virtual ICollection<emrPhysiotherapyRow> emrPhysiotherapyRows { get; set; }
        /// <summary>
        /// There are six pulse sets, so the number of pulses reachable from this object is the sum
        /// of all six Count values, not emrPulses.Count alone.
        /// </summary>
        public virtual ICollection<emrPulse> emrPulses { get; set; }
        public virtual ICollection<emrPulse> emrPulses1 { get; set; }
        public virtual ICollection<emrPulse> emrPulses2 { get; set; }
        public virtual ICollection<emrPulse> emrPulses3 { get; set; }
        public virtual ICollection<emrPulse> emrPulses4 { get; set; }
        public virtual ICollection<emrPulse> emrPulses5 { get; set; }
        public virtual ICollection<emrQuestion> emrQuestions { get; set; }
        public virtual ICollection<emrSepasCodeFaverate_Code> emrSepasCodeFaverate_Code { get; set; }
        public virtual ICollection<emrServicePrescription> emrServicePrescriptions { get; set; }
        public virtual ICollection<emrServicePrescription> emrServicePrescriptions1 { get; set; }
        public virtual ICollection<emrServicePrescription> emrServicePrescriptions2 { get; set; }
        public virtual ICollection<emrServicePrescription> emrServicePrescriptions3 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows1 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows2 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows3 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows4 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows5 { get; set; }
        public virtual ICollection<emrSpecimenDetail> emrSpecimenDetails { get; set; }
        public virtual ICollection<emrSpecimenDetail> emrSpecimenDetails1 { get; set; }
        public virtual ICollection<emrSpecimenDetail> emrSpecimenDetails2 { get; set; }
        public virtual ICollection<emrVaccination> emrVaccinations { get; set; }
        public virtual ICollection<emrVaccination> emrVaccinations1 { get; set; }
        public virtual ICollection<emrVaccination> emrVaccinations2 { get; set; }
        public virtual ICollection<emrVitalSign> emrVitalSigns { get; set; }
        /// <summary>
        /// Because this is a collection, one code object can hold many tblSepasCodeDefualt rows,
        /// each with its own optional user reference.
        /// </summary>
        public virtual ICollection<tblSepasCodeDefualt> tblSepasCodeDefualts { get; set; }
        /// <summary>
        /// In tblSepasOrdinal, Symbol_CodeId is a non-nullable int, while its tblSepasCode
        /// reference starts null until it is assigned.
        /// </summary>
        public virtual ICollection<tblSepasOrdinal> tblSepasOrdinals { get; set; }
    }
}
