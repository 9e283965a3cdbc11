/*
 * Holds optional extra details for a user: family, banking, body measurements, preferences,
 * address and insurance, plus a tblUser reference.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUserSecondaryProfile
    {
        public int Id { get; set; }
        public int UserId { get; set; }
        public string FatherName { get; set; }
        public string MotherFullName { get; set; }
        /// <summary>
        /// IsMarried is bool?; MarriageDate and SpouseFullName are separate strings, so nothing
        /// here requires them to be empty when IsMarried is false.
        /// </summary>
        public Nullable<bool> IsMarried { get; set; }
        public string MarriageDate { get; set; }
        public string SpouseFullName { get; set; }
        public Nullable<int> ChildrenCount { get; set; }
        public string AccountNumber { get; set; }
        public Nullable<int> BankId { get; set; }
        /// <summary>
        /// CreateDate and ModifiedDate are DateTime? and stay null unless set.
        /// </summary>
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        /// <summary>
        /// Height, Weight and ShoeSize are int? with no unit recorded in the class.
        /// </summary>
        public Nullable<int> Height { get; set; }
        public Nullable<int> Weight { get; set; }
        /// <summary>
        /// These are int? ids, while FavoriteColor also exists as free text beside FavoriteColorId,
        /// and the class does not keep the two in step.
        /// </summary>
        public Nullable<int> SkinColorId { get; set; }
        public Nullable<int> EyeColorId { get; set; }
        public Nullable<int> FavoriteColorId { get; set; }
        public Nullable<int> EducationDegreeId { get; set; }
        public string School { get; set; }
        public string FavoriteColor { get; set; }
        public string FavoriteFood { get; set; }
        public string FavoriteSweet { get; set; }
        public string FavoriteTeam { get; set; }
        public string FavoriteBrand { get; set; }
        public Nullable<int> ShoeSize { get; set; }
        public string Website { get; set; }
        public string AboutMe { get; set; }
        public string PostalCode { get; set; }
        public string Address { get; set; }
        public Nullable<int> InsuranceId { get; set; }
        public string InsuranceNumber { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
