/*
 * Declares a contract for listing a hospital's e-files and re-encoding a hospital user's password.
 */
using SellaLio.Domain.Models;
using System.Collections.Generic;


namespace SellaLio.Repository.Repositories
{
    public interface IEFileRepository
    {
        IEnumerable<EFile> GetEFileListByHospitalId(int hospitalId);
        int UpdatePassword(int hospitalUserId);
    }
}
