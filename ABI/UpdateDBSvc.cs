/*
 * Wraps the SOAP UpdateDB call that GetOnlineUpdate makes. One string goes out, the last local
 * update time, and one comes back: either NO UPDATES or the recordset XML that method parses.
 */
namespace ABI.UpdateDBSvc {
    /// <summary>
    ///Web reference proxy of the directory update service; its URL is the appSettings key below.
    ///</summary>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="ABI_UpdateServiceSoap", Namespace="http://tempuri.org/")]
    public class ABI_UpdateService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        public ABI_UpdateService() {
            // The endpoint comes from the appSettings key of the same name. With no such key, Url
            // stays null and the call fails, and the caller's catch absorbs the failure.
            this.Url = System.Configuration.ConfigurationSettings.AppSettings["ABI.UpdateDBSvc.ABI_UpdateService"];
        }

        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateDB", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string UpdateDB(string lastUpdate) {
            // Invoke sends the wrapped, literal SOAP request and returns the parts of the reply;
            // part 0 is the string result.
            object[] results = this.Invoke("UpdateDB", new object[] {
                        lastUpdate});
            return ((string)(results[0]));
        }
    }
}
