using System.Text;
using System.IO;
using System.Net.Mail;
using System.Net;
using System.ComponentModel;

namespace BRIREVIA.Library.Error
{
    public class ErrorReporting
    {
        string _workingdirectory;
#region Properties
        [Description(""), Category("RALVIRA")]
        public string WorkingDirectory
        {
            get { return _workingdirectory; }
            set { _workingdirectory = value; }
        } 
#endregion
        public ErrorReporting()
        {
        }
        public ErrorReporting(string workingdirectory)
        {
            _workingdirectory = workingdirectory;
        }

        public void Write(Error error)
        {
            // Appends to a file named ERROR in the working directory, UTF-16 encoded, with "@@@"
            // marking the start of each entry.
            StreamWriter sw=new StreamWriter(_workingdirectory+"/ERROR",true,Encoding.Unicode);
            sw.WriteLine("@@@");
            sw.WriteLine(error.GetData(ErrorDataType.Text));
            sw.Flush();
            sw.Close();
        }
        /// <summary>
        /// subject and error are used, while temp has no effect on what is sent; with empty
        /// addresses and host, the send fails and false comes back.
        /// </summary>
        public bool SendMail(string subject,string temp,Error error)
        {
            return SendMail(error, "", "", "", subject, "", 0);
        }
        /// <summary>
        /// Any failure, bad addresses included, is swallowed and reported only as false. SSL is
        /// always on and the timeout is 50 seconds. The message body is the error as text.
        /// </summary>
        public bool SendMail(Error error,string from,string password,string to,string subject,string smtp,int port)
        {
            try
            {
                using (MailMessage message = new MailMessage())
                {
                    message.Priority = MailPriority.Normal;
                    message.From = new MailAddress(from);
                    message.Subject = subject;
                    message.To.Add(new MailAddress(to));
                    message.Body = error.GetData(ErrorDataType.Text);


                    using (SmtpClient client = new SmtpClient())
                    {
                        client.Credentials = new NetworkCredential(from, password);
                        client.Port = port;
                        client.Timeout = 50000;
                        client.EnableSsl = true;
                        client.Host = smtp;
                        client.Send(message);
                    }
                }
                return true;
            }
            catch
            {
                return false;
            }
        }
        
    }
}
