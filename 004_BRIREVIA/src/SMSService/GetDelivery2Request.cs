namespace BRIREVIA.SMSService {
    using System.Runtime.Serialization;
    using System.ServiceModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GetDelivery2Request {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GetDelivery2", Namespace="http://tempuri.org/", Order=0)]
        public BRIREVIA.SMSService.GetDelivery2RequestBody Body;
        
        public GetDelivery2Request() {
        }
        
        public GetDelivery2Request(BRIREVIA.SMSService.GetDelivery2RequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://tempuri.org/")]
    public partial class GetDelivery2RequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string recId;
        
        public GetDelivery2RequestBody() {
        }
        
        public GetDelivery2RequestBody(string recId) {
            this.recId = recId;
        }
    }
}
