/*
 * Writes log and error entries through one stored procedure on a per-instance entity context,
 * passing each entry's kind, the current local time as text and a terminal id. Any exception
 * raised while writing is caught and dropped, so a failed write leaves no entry and the caller is
 * not told.
 */
using SellaLio.Domain.Models;
using SellaLio.Model.Entities;
using System;

namespace SellaLio.Repository.Repositories
{
    public class LogRepository : ILogRepository
    {
        private HealthEntities db = new HealthEntities();

        public void AddLog(string methodName, string message, int terminalId)
        {
            try
            {
                // DateTime.Now.ToString() formats with the current culture, so the stored time
                // text depends on the server's culture settings.
                db.Sp_AddServiceLog("Log", DateTime.Now.ToString(), methodName, message, "SellaLioWCF", terminalId);
            }
            catch (Exception ex) { }
        }

        public void AddError(string methodName, string message, int terminalId)
        {
            try
            {
                db.Sp_AddServiceLog("Error", DateTime.Now.ToString(), methodName, message, "SellaLioWCF", terminalId);
            }
            catch (Exception ex) { }
        }

        public void AddError(Exception exception, string methodName, string message, int terminalId)
        {
            try
            {
                // A null exception throws here, and the catch below drops it, so nothing is
                // logged.
                string errorMessage = exception.Message;
                Exception e = exception.InnerException;
                // Appends each inner message on its own line; an outer "A" wrapping "B" yields
                // "A", a newline, then "Inner Exception: B".
                while (e != null)
                {
                    errorMessage += Environment.NewLine;
                    errorMessage += "Inner Exception: ";
                    errorMessage += e.Message;
                    e = e.InnerException;
                }
                // The chained error text goes in the slot where the other calls pass
                // "SellaLioWCF".
                db.Sp_AddServiceLog("Error", DateTime.Now.ToString(), methodName, message, errorMessage, terminalId);
            }
            catch (Exception ex) { }
        }
    }
}
