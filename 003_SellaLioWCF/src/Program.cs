/*
 * Hosts two WCF services in one process and then blocks forever. For each service type it builds a
 * ServiceHost and adjusts the description before Open. It copies the behaviour attributes, forces
 * per-call instancing, and makes operations that return Task<T> reply with T. Those operations get
 * TaskResultBehavior, which replaces the invoker and waits for the task. It then opens the host
 * and prints its endpoint addresses.
 */
using System;
using System.Reflection;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;
using System.ServiceModel.Dispatcher;
using System.Threading;
using System.Threading.Tasks;

namespace SellaLio.WCF
{
    /// <summary>
    /// Self-host start: opens BridenoService and Service1 at the endpoints of App.config and runs until stopped.
    /// </summary>
    public static class Program
    {
        public static void Main()
        {
            // Hosts open one after another, so an exception from the first Open stops the second
            // service from starting.
            foreach (var serviceType in new[] { typeof(Services.BridenoService), typeof(Service1) })
            {
                var host = new ServiceHost(serviceType);
                // Mono's description takes no service behaviour attributes but ServiceBehavior: add them as .NET does.
                foreach (IServiceBehavior behavior in serviceType.GetCustomAttributes(typeof(IServiceBehavior), true))
                    if (!host.Description.Behaviors.Contains(behavior.GetType()))
                        host.Description.Behaviors.Add(behavior);
                // .NET gives each call on a sessionless binding its own instance; Mono keeps one unless told.
                host.Description.Behaviors.Find<ServiceBehaviorAttribute>().InstanceContextMode = InstanceContextMode.PerCall;
                foreach (var endpoint in host.Description.Endpoints)
                    foreach (var operation in endpoint.Contract.Operations)
                    {
                        // Mono serializes a returned Task<T> itself: answer its T and let the invoker wait for it.
                        var returnType = endpoint.Contract.ContractType.GetMethod(operation.Name).ReturnType;
                        if (returnType.IsGenericType && returnType.GetGenericTypeDefinition() == typeof(Task<>))
                        {
                            // Messages[1] is the reply of a request-reply operation. For example,
                            // a method returning Task<string> now declares a string return value.
                            operation.Messages[1].Body.ReturnValue.Type = returnType.GetGenericArguments()[0];
                            operation.Behaviors.Add(new TaskResultBehavior());
                        }
                    }
                // Open builds the dispatch runtime from the description, so every change above
                // must come before this call.
                host.Open();
                foreach (var endpoint in host.Description.Endpoints)
                    Console.WriteLine(endpoint.Address);
            }
            Console.WriteLine("Running; stop with Ctrl+C.");
            // Keeps the process alive; the hosts are never closed.
            Thread.Sleep(Timeout.Infinite);
        }

        /// <summary>
        /// Acts as both the operation behaviour and the operation's invoker. Each instance serves
        /// one operation, because inner holds that operation's original invoker.
        /// </summary>
        class TaskResultBehavior : IOperationBehavior, IOperationInvoker
        {
            IOperationInvoker inner;
            public void AddBindingParameters(OperationDescription operationDescription, BindingParameterCollection bindingParameters) { }
            public void ApplyClientBehavior(OperationDescription operationDescription, ClientOperation clientOperation) { }
            public void ApplyDispatchBehavior(OperationDescription operationDescription, DispatchOperation dispatchOperation)
            {
                // Keeps the original invoker before replacing it, so Invoke can still call the
                // service method.
                inner = dispatchOperation.Invoker;
                dispatchOperation.Invoker = this;
            }
            public void Validate(OperationDescription operationDescription) { }

            /// <summary>
            /// Returning true makes the dispatcher call Invoke, never the Begin/End pair below.
            /// </summary>
            public bool IsSynchronous => true;
            public object[] AllocateInputs() => inner.AllocateInputs();
            public object Invoke(object instance, object[] inputs, out object[] outputs)
            {
                // The inner invoker returns the Task that the service method produced.
                var task = (Task)inner.Invoke(instance, inputs, out outputs);
                // Blocks the dispatch thread until the task ends. A fault comes out wrapped in
                // AggregateException, and its first inner exception is rethrown inside
                // TargetInvocationException.
                try { task.Wait(); }
                catch (AggregateException ex) { throw new TargetInvocationException(ex.InnerException); }
                // Reads Result by reflection because T is known only at run time. A Task<int>, for
                // example, yields a boxed int matching the return type set at startup.
                return task.GetType().GetProperty("Result").GetValue(task);
            }
            public IAsyncResult InvokeBegin(object instance, object[] inputs, AsyncCallback callback, object state) => throw new NotSupportedException();
            public object InvokeEnd(object instance, out object[] outputs, IAsyncResult result) => throw new NotSupportedException();
        }
    }
}
