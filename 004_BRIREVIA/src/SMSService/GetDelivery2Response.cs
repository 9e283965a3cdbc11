namespace BRIREVIA.SMSService {
    using System.Runtime.Serialization;
    using System.ServiceModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GetDelivery2Response {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GetDelivery2Response", Namespace="http://tempuri.org/", Order=0)]
        public BRIREVIA.SMSService.GetDelivery2ResponseBody Body;
        
        public GetDelivery2Response() {
        }
        
        public GetDelivery2Response(BRIREVIA.SMSService.GetDelivery2ResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://tempuri.org/")]
    public partial class GetDelivery2ResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=0)]
        public int GetDelivery2Result;
        
        public GetDelivery2ResponseBody() {
        }
        
        public GetDelivery2ResponseBody(int GetDelivery2Result) {
            this.GetDelivery2Result = GetDelivery2Result;
        }
    }
}
