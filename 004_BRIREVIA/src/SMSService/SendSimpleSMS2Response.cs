namespace BRIREVIA.SMSService {
    using System.Runtime.Serialization;
    using System.ServiceModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class SendSimpleSMS2Response {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="SendSimpleSMS2Response", Namespace="http://tempuri.org/", Order=0)]
        public BRIREVIA.SMSService.SendSimpleSMS2ResponseBody Body;
        
        public SendSimpleSMS2Response() {
        }
        
        public SendSimpleSMS2Response(BRIREVIA.SMSService.SendSimpleSMS2ResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://tempuri.org/")]
    public partial class SendSimpleSMS2ResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string SendSimpleSMS2Result;
        
        public SendSimpleSMS2ResponseBody() {
        }
        
        public SendSimpleSMS2ResponseBody(string SendSimpleSMS2Result) {
            this.SendSimpleSMS2Result = SendSimpleSMS2Result;
        }
    }
}
