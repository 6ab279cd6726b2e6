[System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
[System.ServiceModel.ServiceContractAttribute(Namespace="http://Cyrinex.Lornezo.Services/LicensingService/1.0", ConfigurationName="LicensingService.ILicensingService")]
public interface ILicensingService {
    
    [System.ServiceModel.OperationContractAttribute(Action="http://Cyrinex.Lornezo.Services/LicensingService/1.0/ILicensingService/GetLicens" +
        "e", ReplyAction="http://Cyrinex.Lornezo.Services/LicensingService/1.0/ILicensingService/GetLicens" +
        "eResponse")]
    byte[] GetLicense(string licenseId, string machineFullName);
}

namespace Manager.LicensingService {
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    public class LicensingServiceClient : System.ServiceModel.ClientBase<ILicensingService>, ILicensingService {
        
        public LicensingServiceClient() {
        }
        
        public LicensingServiceClient(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public LicensingServiceClient(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public LicensingServiceClient(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public LicensingServiceClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public byte[] GetLicense(string licenseId, string machineFullName) {
            return base.Channel.GetLicense(licenseId, machineFullName);
        }
    }
}
