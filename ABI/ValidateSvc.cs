/*
 * Wraps the SOAP VerifyUser call that VerifyRemoteMembership makes with the last local update time
 * and a member ID. The string that comes back goes to the movie as UserProfile without being
 * parsed.
 */
namespace ABI.ValidateSvc {
    /// <summary>
    ///Web reference proxy of the membership validation service; its URL is the appSettings key below.
    ///</summary>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="ABI_ValidateServiceSoap", Namespace="http://tempuri.org/")]
    public class ABI_ValidateService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        public ABI_ValidateService() {
            // The endpoint is read from the appSettings key of the same name. If that key is
            // absent, Url is null, the call fails, and the empty catch in VerifyRemoteMembership
            // absorbs it.
            this.Url = System.Configuration.ConfigurationSettings.AppSettings["ABI.ValidateSvc.ABI_ValidateService"];
        }

        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerifyUser", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string VerifyUser(string lastUpdate, string id) {
            // Arguments go out in the order lastUpdate, id as the parameters of the wrapped
            // request; part 0 of the reply is the string result.
            object[] results = this.Invoke("VerifyUser", new object[] {
                        lastUpdate,
                        id});
            return ((string)(results[0]));
        }
    }
}
