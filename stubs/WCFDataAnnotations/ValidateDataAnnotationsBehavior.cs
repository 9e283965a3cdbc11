// Stands in for DevTrends.WCFDataAnnotations (not served): a service behaviour that validates every operation
// argument, its nested objects and collection items with DataAnnotations before the call and answers a SOAP fault
// listing the messages. The check wraps each operation's invoker (Mono's dispatcher runs no parameter inspectors).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Reflection;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;
using System.ServiceModel.Dispatcher;

namespace DevTrends.WCFDataAnnotations
{
    /// <summary>
    /// ApplyDispatchBehavior registers the attribute as each channel dispatcher's error handler and
    /// wraps every endpoint operation's invoker, so Check runs on the inputs before both
    /// synchronous and begin calls. Validate walks each argument depth first, skipping nulls,
    /// strings, value types and objects already in the shared seen set. A failure is thrown as a
    /// Sender FaultException inside a TargetInvocationException, which ProvideFault unwraps into
    /// the reply.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class)]
    public class ValidateDataAnnotationsBehavior : Attribute, IServiceBehavior, IErrorHandler
    {
        public void AddBindingParameters(ServiceDescription serviceDescription, ServiceHostBase serviceHostBase,
            Collection<ServiceEndpoint> endpoints, BindingParameterCollection bindingParameters) { }

        public void Validate(ServiceDescription serviceDescription, ServiceHostBase serviceHostBase) { }

        public void ApplyDispatchBehavior(ServiceDescription serviceDescription, ServiceHostBase serviceHostBase)
        {
            foreach (ChannelDispatcher channelDispatcher in serviceHostBase.ChannelDispatchers)
            {
                channelDispatcher.ErrorHandlers.Add(this);
                foreach (var endpoint in channelDispatcher.Endpoints)
                    foreach (var operation in endpoint.DispatchRuntime.Operations)
                        operation.Invoker = new ValidatingInvoker(operation.Invoker);
            }
        }

        public bool HandleError(Exception error) => false;

        // Mono hands over the exception the invoker's TargetInvocationException carries; .NET the outer one.
        public void ProvideFault(Exception error, MessageVersion version, ref Message fault)
        {
            var faultException = (error as TargetInvocationException)?.InnerException as FaultException ?? error as FaultException;
            if (faultException != null)
                fault = Message.CreateMessage(version, faultException.CreateMessageFault(), faultException.Action);
        }

        static void Validate(object value, List<string> errors, HashSet<object> seen)
        {
            if (value == null || value is string || value.GetType().IsValueType || !seen.Add(value))
                return;
            if (value is IEnumerable items)
            {
                foreach (var item in items)
                    Validate(item, errors, seen);
                return;
            }
            var results = new List<ValidationResult>();
            Validator.TryValidateObject(value, new ValidationContext(value), results, true);
            foreach (var result in results)
                errors.Add(result.ErrorMessage);
            foreach (var property in value.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
                if (property.GetIndexParameters().Length == 0)
                    Validate(property.GetValue(value), errors, seen);
        }

        class ValidatingInvoker : IOperationInvoker
        {
            readonly IOperationInvoker inner;
            public ValidatingInvoker(IOperationInvoker inner) { this.inner = inner; }
            public bool IsSynchronous => inner.IsSynchronous;
            public object[] AllocateInputs() => inner.AllocateInputs();

            public object Invoke(object instance, object[] inputs, out object[] outputs)
            {
                Check(inputs);
                return inner.Invoke(instance, inputs, out outputs);
            }

            public IAsyncResult InvokeBegin(object instance, object[] inputs, AsyncCallback callback, object state)
            {
                Check(inputs);
                return inner.InvokeBegin(instance, inputs, callback, state);
            }

            public object InvokeEnd(object instance, out object[] outputs, IAsyncResult result) => inner.InvokeEnd(instance, out outputs, result);

            static void Check(object[] inputs)
            {
                var errors = new List<string>();
                var seen = new HashSet<object>();
                foreach (var input in inputs)
                    Validate(input, errors, seen);
                if (errors.Count > 0)
                    throw new TargetInvocationException(new FaultException(string.Join(Environment.NewLine, errors), new FaultCode("Sender")));
            }
        }
    }
}
