/*
 * Writes timestamped entries to one text log file in the web application's Log folder; ErrorLog
 * turns an exception into text and writes it through Log.
 */
using System;
using System.IO;
using System.Web;

namespace SellaLio.WCF.Helpers
{
    public static class LogInsert
    {
        public static void Log(string message)
        {
            // MapPath needs HttpContext.Current, which is null outside an ASP.NET request, and
            // File.CreateText throws if the Log folder does not exist.
            string path = HttpContext.Current.Server.MapPath("~/Log/Log_SMS.txt");
            if (!File.Exists(path))
            {
                using (StreamWriter sw = File.CreateText(path))
                {
                    // Entry layout: a dashed header with the local time, the message, then a
                    // dashed footer and blank lines.
                    sw.WriteLine("----------------------------------- {0} ------------------", DateTime.Now);
                    sw.WriteLine(message);
                    sw.WriteLine("---------------------------------------------------------------------------------\n\n");
                }
            }
            else
            {
                using (StreamWriter sw = File.AppendText(path))
                {
                    sw.WriteLine("----------------------------------- {0} ------------------", DateTime.Now);
                    sw.WriteLine(message);
                    sw.WriteLine("---------------------------------------------------------------------------------\n\n");
                }
            }
        }

        public static void ErrorLog(Exception ex)
        {
            Log("Message :" + ex.Message + "<br/>" + Environment.NewLine + "StackTrace :" + ex.StackTrace + Environment.NewLine + "Date :" + DateTime.Now.ToString());
        }
    }
}
