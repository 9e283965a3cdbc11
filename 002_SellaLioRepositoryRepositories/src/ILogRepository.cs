/*
 * Declares a logging contract with one plain log entry and two error entries; every entry carries
 * a terminal id.
 */
using SellaLio.Domain.Models;
using System;


namespace SellaLio.Repository.Repositories
{
    public interface ILogRepository
    {
        void AddLog(string methodName, string message, int terminalId);
        void AddError(string methodName, string message, int terminalId);
        void AddError(Exception exception, string methodName, string message, int terminalId);
    }
}
