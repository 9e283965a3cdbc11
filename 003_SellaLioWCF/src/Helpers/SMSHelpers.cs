/*
 * Sends one SMS through the SmsManager module when the isSmsActive setting is true, and reports
 * the outcome as text rather than as a status. It returns a fixed text when sending is off, when
 * the SMSManagerCS connection string is empty, when the number fails the local checks or when
 * sending throws. Otherwise it returns the module's Message.
 */
using System;
using System.Configuration;
using System.Linq;
using System.Web;

namespace SellaLio.WCF.Helpers
{
    public static class SMSHelpers
    {
        public static string SendSms(string messageNumber, string messageText)
        {
            // Convert.ToBoolean reads a missing setting as false; any text other than true or
            // false throws here, outside the try.
            if (Convert.ToBoolean(ConfigurationManager.AppSettings["isSmsActive"])==true)
            {
                var hospitalConnectionString = ConfigurationManager.ConnectionStrings["SMSManagerCS"].ConnectionString;
                if (hospitalConnectionString.Equals(""))
                {
                    return "اتصال سرور امکان پذیر نیست";
                }
                BRIREVIA.Library.SMS.ErrorMessage lErrorMessage = null;


                try
                {
                    // A valid number is all digits, and at least 11 long if it starts with 0, else
                    // at least 10: 09121234567 and 9121234567 pass, 0912123456 fails, and an empty
                    // string fails on length.
                    bool isValidNumber = true;

                    if (!isInteger(messageNumber))
                    {
                        isValidNumber = false;
                    }
                    if (messageNumber.StartsWith("0"))
                    {
                        if (messageNumber.Length < 11)
                        {
                            isValidNumber = false;
                        }
                    }
                    else
                    {
                        if (messageNumber.Length < 10)
                        {
                            isValidNumber = false;
                        }
                    }

                    SmsManager.PublicModule.HospitalConnectionString = hospitalConnectionString;
                    SmsManager.PublicModule.User_Code = 1;

                    if (isValidNumber)
                    {
                        lErrorMessage = SmsManager.PublicModule.SendSMS(messageNumber, messageText, true);
                    }

                    else
                    {
                        lErrorMessage = new BRIREVIA.Library.SMS.ErrorMessage();
                        lErrorMessage.Message = "شماره تماس بیمار نامعتبر است";
                    }
                }
                catch (Exception ex)
                {
                    // A null number makes isInteger throw, so it ends here with a generic text,
                    // and only ex.Message is logged.
                    lErrorMessage = new BRIREVIA.Library.SMS.ErrorMessage();
                    lErrorMessage.Message = "خطایی در ارسال اسمس پیش آمده است";
                    LogInsert.Log(ex.Message + " smsError");
                }

                // An error with an empty Message gets a generic text; otherwise the Message is
                // returned as is, so callers tell success from failure only by its wording.
                if (lErrorMessage.HasError)
                {
                    if (lErrorMessage.Message.Equals(""))
                    {
                        return "خطایی پیش آمده است";
                    }
                    else
                    {
                        return lErrorMessage.Message;
                    }
                }
                else
                {
                    return lErrorMessage.Message;
                }
            }
            else
            {
                return "پیام ارسال نشد، ارسال SMS غیرفعال شده است.";
            }
            
        }

        private static bool isInteger(string str)
        {
            return str.All(char.IsDigit);
        }

    }
}
