/*
 * Implements IService1 with two operations: GetData formats the integer into a text reply, and
 * GetDataUsingDataContract returns its argument unchanged.
 */
using DevTrends.WCFDataAnnotations;
using SellaLio.WCF.Models;

namespace SellaLio.WCF
{
    [ValidateDataAnnotationsBehavior]
    public class Service1 : IService1
    {
        public string GetData(int value)
        {
            return string.Format("You entered: {0}", value);
        }

        public CompositeType GetDataUsingDataContract(CompositeType composite)
        {
            return composite;
        }
    }
}
