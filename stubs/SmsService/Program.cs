// Stand-in for the SMS provider's host: serves ISendService at /SendService and SendSoap at /SendSoap
// (basicHttpBinding, SOAP 1.1) on 127.0.0.1 at the port set in App.config.
using System;
using System.Configuration;
using System.ServiceModel;
using System.ServiceModel.Description;
using System.Threading;

namespace SmsService
{
    static class Program
    {
        static void Main()
        {
            var baseAddress = new Uri("http://127.0.0.1:" + ConfigurationManager.AppSettings["Port"] + "/");
            var host = new ServiceHost(new Provider(), baseAddress);
            var binding = new BasicHttpBinding { HostNameComparisonMode = HostNameComparisonMode.Exact };
            // Both endpoints listen on the base address (Mono serves only the first of two listeners on one
            // port) and the request's path picks the endpoint. Without the help page, which would listen on
            // every address, the port is bound on 127.0.0.1 only.
            host.AddServiceEndpoint(typeof(ISendService), binding, "SendService", baseAddress);
            host.AddServiceEndpoint(typeof(SendSoap), binding, "SendSoap", baseAddress);
            host.Description.Behaviors.Find<ServiceDebugBehavior>().HttpHelpPageEnabled = false;
            host.Open();
            Console.WriteLine("SMS stand-in listening on " + baseAddress);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
