/*
 * Named gallery with optional clinic, activity flag and creation date, holding its images.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblGallery
    {
        /// <summary>
        /// The images set starts empty, so images can be added right after construction.
        /// </summary>
        public tblGallery()
        {
            this.tblGalleryImages = new HashSet<tblGalleryImage>();
        }
    
        public int Id { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// IsActive is nullable, so a missing value is not the same as false.
        /// </summary>
        public Nullable<bool> IsActive { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<int> ClinicId { get; set; }
        /// <summary>
        /// Like and comment totals are stored here as nullable fields, not computed from related
        /// rows.
        /// </summary>
        public Nullable<int> LikeCount { get; set; }
        public Nullable<int> CommentCount { get; set; }
    
        public virtual ICollection<tblGalleryImage> tblGalleryImages { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
