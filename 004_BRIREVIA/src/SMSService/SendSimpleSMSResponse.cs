namespace BRIREVIA.SMSService {
    using System.Runtime.Serialization;
    using System.ServiceModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class SendSimpleSMSResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="SendSimpleSMSResponse", Namespace="http://tempuri.org/", Order=0)]
        public BRIREVIA.SMSService.SendSimpleSMSResponseBody Body;
        
        public SendSimpleSMSResponse() {
        }
        
        public SendSimpleSMSResponse(BRIREVIA.SMSService.SendSimpleSMSResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://tempuri.org/")]
    public partial class SendSimpleSMSResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public BRIREVIA.SMSService.ArrayOfString SendSimpleSMSResult;
        
        public SendSimpleSMSResponseBody() {
        }
        
        public SendSimpleSMSResponseBody(BRIREVIA.SMSService.ArrayOfString SendSimpleSMSResult) {
            this.SendSimpleSMSResult = SendSimpleSMSResult;
        }
    }
}
