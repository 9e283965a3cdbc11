/*
 * Re-encodes the password already stored for a hospital user, using a key read from app settings,
 * and reports the outcome as an integer code: 1 when no user has the id, 7 after the change is
 * saved, and 8 when any exception is raised. Each call encodes whatever value is currently stored.
 */
using SellaLio.Domain.Models;
using SellaLio.Domain.Security;
using SellaLio.Model.Entities;
using System;
using System.Configuration;
using System.Data;
using System.Data.Entity;

namespace SellaLio.Repository.Repositories
{
    public class EFileRepository 
    {
        private HealthEntities db = new HealthEntities();

        /// <summary>
        /// Read once for the type from app settings; a missing setting leaves the key null.
        /// </summary>
        private static readonly string key = ConfigurationManager.AppSettings["PasswordEncodingKey"];

        public int UpdatePassword(int hospitalUserId)
        {
            try
            {
                tblHISUser hospitalUser = db.tblHISUsers.Find(hospitalUserId);
                if (hospitalUser == null)
                {
                    // HospitalUser Not Found
                    return 1;
                }
                else
                {
                    hospitalUser.Password = EncryptionHelper.EncodePassword(hospitalUser.Password, key);

                    db.Entry(hospitalUser).State = EntityState.Modified;
                    db.SaveChanges();
                    return 7;
                }

            }
            catch (Exception ex)
            {
            }
            return 8;
        }
    }
}
