namespace BRIREVIA.SMSService {
    using System.ServiceModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    public partial class SendSoapClient : System.ServiceModel.ClientBase<BRIREVIA.SMSService.SendSoap>, BRIREVIA.SMSService.SendSoap {
        
        public SendSoapClient() {
        }
        
        public SendSoapClient(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public SendSoapClient(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public SendSoapClient(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public SendSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.SendSimpleSMSResponse BRIREVIA.SMSService.SendSoap.SendSimpleSMS(BRIREVIA.SMSService.SendSimpleSMSRequest request) {
            return base.Channel.SendSimpleSMS(request);
        }
        
        public BRIREVIA.SMSService.ArrayOfString SendSimpleSMS(string username, string password, BRIREVIA.SMSService.ArrayOfString to, string from, string text, bool isflash) {
            BRIREVIA.SMSService.SendSimpleSMSRequest inValue = new BRIREVIA.SMSService.SendSimpleSMSRequest();
            inValue.Body = new BRIREVIA.SMSService.SendSimpleSMSRequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            inValue.Body.to = to;
            inValue.Body.from = from;
            inValue.Body.text = text;
            inValue.Body.isflash = isflash;
            BRIREVIA.SMSService.SendSimpleSMSResponse retVal = ((BRIREVIA.SMSService.SendSoap)(this)).SendSimpleSMS(inValue);
            return retVal.Body.SendSimpleSMSResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.SendSimpleSMS2Response BRIREVIA.SMSService.SendSoap.SendSimpleSMS2(BRIREVIA.SMSService.SendSimpleSMS2Request request) {
            return base.Channel.SendSimpleSMS2(request);
        }
        
        public string SendSimpleSMS2(string username, string password, string to, string from, string text, bool isflash) {
            BRIREVIA.SMSService.SendSimpleSMS2Request inValue = new BRIREVIA.SMSService.SendSimpleSMS2Request();
            inValue.Body = new BRIREVIA.SMSService.SendSimpleSMS2RequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            inValue.Body.to = to;
            inValue.Body.from = from;
            inValue.Body.text = text;
            inValue.Body.isflash = isflash;
            BRIREVIA.SMSService.SendSimpleSMS2Response retVal = ((BRIREVIA.SMSService.SendSoap)(this)).SendSimpleSMS2(inValue);
            return retVal.Body.SendSimpleSMS2Result;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.SendSmsResponse BRIREVIA.SMSService.SendSoap.SendSms(BRIREVIA.SMSService.SendSmsRequest request) {
            return base.Channel.SendSms(request);
        }
        
        public int SendSms(string username, string password, BRIREVIA.SMSService.ArrayOfString to, string from, string text, bool isflash, string udh, ref BRIREVIA.SMSService.ArrayOfLong recId, ref byte[] status) {
            BRIREVIA.SMSService.SendSmsRequest inValue = new BRIREVIA.SMSService.SendSmsRequest();
            inValue.Body = new BRIREVIA.SMSService.SendSmsRequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            inValue.Body.to = to;
            inValue.Body.from = from;
            inValue.Body.text = text;
            inValue.Body.isflash = isflash;
            inValue.Body.udh = udh;
            inValue.Body.recId = recId;
            inValue.Body.status = status;
            BRIREVIA.SMSService.SendSmsResponse retVal = ((BRIREVIA.SMSService.SendSoap)(this)).SendSms(inValue);
            recId = retVal.Body.recId;
            status = retVal.Body.status;
            return retVal.Body.SendSmsResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.GetCreditResponse BRIREVIA.SMSService.SendSoap.GetCredit(BRIREVIA.SMSService.GetCreditRequest request) {
            return base.Channel.GetCredit(request);
        }
        
        public double GetCredit(string username, string password) {
            BRIREVIA.SMSService.GetCreditRequest inValue = new BRIREVIA.SMSService.GetCreditRequest();
            inValue.Body = new BRIREVIA.SMSService.GetCreditRequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            BRIREVIA.SMSService.GetCreditResponse retVal = ((BRIREVIA.SMSService.SendSoap)(this)).GetCredit(inValue);
            return retVal.Body.GetCreditResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.GetDelivery2Response BRIREVIA.SMSService.SendSoap.GetDelivery2(BRIREVIA.SMSService.GetDelivery2Request request) {
            return base.Channel.GetDelivery2(request);
        }
        
        public int GetDelivery2(string recId) {
            BRIREVIA.SMSService.GetDelivery2Request inValue = new BRIREVIA.SMSService.GetDelivery2Request();
            inValue.Body = new BRIREVIA.SMSService.GetDelivery2RequestBody();
            inValue.Body.recId = recId;
            BRIREVIA.SMSService.GetDelivery2Response retVal = ((BRIREVIA.SMSService.SendSoap)(this)).GetDelivery2(inValue);
            return retVal.Body.GetDelivery2Result;
        }
        
        public int GetDelivery(long recId) {
            return base.Channel.GetDelivery(recId);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.GetInboxCountResponse BRIREVIA.SMSService.SendSoap.GetInboxCount(BRIREVIA.SMSService.GetInboxCountRequest request) {
            return base.Channel.GetInboxCount(request);
        }
        
        public int GetInboxCount(string username, string password, bool isRead) {
            BRIREVIA.SMSService.GetInboxCountRequest inValue = new BRIREVIA.SMSService.GetInboxCountRequest();
            inValue.Body = new BRIREVIA.SMSService.GetInboxCountRequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            inValue.Body.isRead = isRead;
            BRIREVIA.SMSService.GetInboxCountResponse retVal = ((BRIREVIA.SMSService.SendSoap)(this)).GetInboxCount(inValue);
            return retVal.Body.GetInboxCountResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        BRIREVIA.SMSService.getMessagesResponse BRIREVIA.SMSService.SendSoap.getMessages(BRIREVIA.SMSService.getMessagesRequest request) {
            return base.Channel.getMessages(request);
        }
        
        public BRIREVIA.SMSService.MessagesBL[] getMessages(string username, string password, int location, string from, int index, int count) {
            BRIREVIA.SMSService.getMessagesRequest inValue = new BRIREVIA.SMSService.getMessagesRequest();
            inValue.Body = new BRIREVIA.SMSService.getMessagesRequestBody();
            inValue.Body.username = username;
            inValue.Body.password = password;
            inValue.Body.location = location;
            inValue.Body.from = from;
            inValue.Body.index = index;
            inValue.Body.count = count;
            BRIREVIA.SMSService.getMessagesResponse retVal = ((BRIREVIA.SMSService.SendSoap)(this)).getMessages(inValue);
            return retVal.Body.getMessagesResult;
        }
    }
}
