/*
 * Plain data holder for one physical exam row with blood pressure, body measures, pulse,
 * respiration and temperature, each coded field paired with a title, as public get/set properties
 * with no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientPhysicalExams_Result
    {
        public int id { get; set; }
        /// <summary>
        /// Only the blood pressure values and positionCodeId are nullable; the other measures are
        /// plain doubles or ints, so a missing height, weight or pulse rate reads 0, the same as a
        /// recorded 0.
        /// </summary>
        public Nullable<double> diastolicBP { get; set; }
        public Nullable<double> systolicBP { get; set; }
        public Nullable<int> positionCodeId { get; set; }
        public string bloodPressurePositionTitle { get; set; }
        public double height { get; set; }
        public double weight { get; set; }
        public double hipCircumference { get; set; }
        public double waistCircumference { get; set; }
        public int characterCodeId { get; set; }
        public string characterTitle { get; set; }
        public string clinicalDescription { get; set; }
        public bool isPulsePresent { get; set; }
        public int locationOfMeasurmentCodeId { get; set; }
        public string locationOfMeasurmentTitle { get; set; }
        public int methodCodeId { get; set; }
        public string methodTitle { get; set; }
        /// <summary>
        /// positionCodeId1 is a separate int from positionCodeId, so setting one leaves the other
        /// unchanged.
        /// </summary>
        public int positionCodeId1 { get; set; }
        public string pulsePositionTitle { get; set; }
        public int regularityCodeId { get; set; }
        public string regularityTitle { get; set; }
        public int volumeCodeId { get; set; }
        public string volumeTitle { get; set; }
        public double pulseRate { get; set; }
        public double respiratoryRate { get; set; }
        public double temperature { get; set; }
        public int temperatureLocationCodeId { get; set; }
        public string temperatureLocationTitle { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
    }
}
