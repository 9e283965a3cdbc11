using System.CodeDom.Compiler;
using System.Runtime.Serialization;

namespace BRIREVIA.ralviraSMSService
{
    [GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [DataContractAttribute(Name = "MessageInfo", Namespace = "http://schemas.datacontract.org/2004/07/SMSPanel.Domain")]
    public partial class MessageInfo : object
    {
    }
}
