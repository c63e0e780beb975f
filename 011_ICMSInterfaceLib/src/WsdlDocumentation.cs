using System;
using System.Linq;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;
using System.ServiceModel.Dispatcher;

namespace Melsabex.RALDERIA.WebService.WSDL
{
    /// <summary>
    /// Puts its text into the wsdl:documentation of the port type (on a contract) or of the operation
    /// (on an operation); the texts of the operation's WsdlParamOrReturnDocumentation attributes follow
    /// it, one line each, as "name: text".
    /// </summary>
    [AttributeUsage(AttributeTargets.Interface | AttributeTargets.Class | AttributeTargets.Method)]
    public class WsdlDocumentationAttribute : Attribute, IContractBehavior, IOperationBehavior, IWsdlExportExtension
    {
        public string Text { get; private set; }

        public WsdlDocumentationAttribute(string text)
        {
            Text = text;
        }

        public void ExportContract(WsdlExporter exporter, WsdlContractConversionContext context)
        {
            // Mono leaves the contract's attribute out of Contract.Behaviors; read it from the contract type.
            WsdlDocumentationAttribute contractDocumentation = (WsdlDocumentationAttribute)GetCustomAttribute(context.Contract.ContractType, typeof(WsdlDocumentationAttribute));
            if (contractDocumentation != null)
                context.WsdlPortType.Documentation = contractDocumentation.Text;
            foreach (OperationDescription operation in context.Contract.Operations.Where(o => o.Behaviors.Contains(this)))
            {
                string documentation = Text;
                if (operation.SyncMethod != null)
                    foreach (System.Reflection.ParameterInfo parameter in operation.SyncMethod.GetParameters().Concat(new[] { operation.SyncMethod.ReturnParameter }))
                        foreach (WsdlParamOrReturnDocumentationAttribute doc in parameter.GetCustomAttributes(typeof(WsdlParamOrReturnDocumentationAttribute), false))
                            documentation += Environment.NewLine + (parameter.Name ?? "return") + ": " + doc.Text;
                context.GetOperation(operation).Documentation = documentation;
            }
        }

        public void ExportEndpoint(WsdlExporter exporter, WsdlEndpointConversionContext context) { }

        public void AddBindingParameters(ContractDescription contractDescription, ServiceEndpoint endpoint, BindingParameterCollection bindingParameters) { }
        public void ApplyClientBehavior(ContractDescription contractDescription, ServiceEndpoint endpoint, ClientRuntime clientRuntime) { }
        public void ApplyDispatchBehavior(ContractDescription contractDescription, ServiceEndpoint endpoint, DispatchRuntime dispatchRuntime) { }
        public void Validate(ContractDescription contractDescription, ServiceEndpoint endpoint) { }

        public void AddBindingParameters(OperationDescription operationDescription, BindingParameterCollection bindingParameters) { }
        public void ApplyClientBehavior(OperationDescription operationDescription, ClientOperation clientOperation) { }
        public void ApplyDispatchBehavior(OperationDescription operationDescription, DispatchOperation dispatchOperation) { }
        public void Validate(OperationDescription operationDescription) { }
    }

    /// <summary>
    /// Text of a parameter or the return value; WsdlDocumentation on the operation writes it to the WSDL.
    /// </summary>
    [AttributeUsage(AttributeTargets.Parameter | AttributeTargets.ReturnValue)]
    public class WsdlParamOrReturnDocumentationAttribute : Attribute
    {
        public string Text { get; private set; }

        public WsdlParamOrReturnDocumentationAttribute(string text)
        {
            Text = text;
        }
    }
}
