/*
 * WCF service contract with two operations: GetData takes an int, and GetDataUsingDataContract
 * takes and returns a CompositeType.
 */
using System.ServiceModel;
using DevTrends.WCFDataAnnotations;
using SellaLio.WCF.Models;

namespace SellaLio.WCF
{
    [ServiceContract]
    public interface IService1
    {
        [OperationContract]
        string GetData(int value);

        [OperationContract]
        CompositeType GetDataUsingDataContract(CompositeType composite);
    }
}
