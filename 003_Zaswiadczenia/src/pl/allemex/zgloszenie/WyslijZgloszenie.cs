namespace Zaswiadczenia.pl.allemex.zgloszenie {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="WyslijZgloszenieSoap", Namespace="http://www.allemex.pl/")]
    public class WyslijZgloszenie : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback WyslijProblemOperationCompleted;

        private bool useDefaultCredentialsSetExplicitly;

        public WyslijZgloszenie() {
            this.Url = global::Zaswiadczenia.Properties.Settings.Default.Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }

        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public event WyslijProblemCompletedEventHandler WyslijProblemCompleted;
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.allemex.pl/WyslijProblem", RequestNamespace="http://www.allemex.pl/", ResponseNamespace="http://www.allemex.pl/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void WyslijProblem(string Aplikacja, string Klasa, string Blad, string OpisBledu, string EmailKlienta, string KomentarzKlienta) {
            this.Invoke("WyslijProblem", new object[] {
                        Aplikacja,
                        Klasa,
                        Blad,
                        OpisBledu,
                        EmailKlienta,
                        KomentarzKlienta});
        }
        
        public void WyslijProblemAsync(string Aplikacja, string Klasa, string Blad, string OpisBledu, string EmailKlienta, string KomentarzKlienta) {
            this.WyslijProblemAsync(Aplikacja, Klasa, Blad, OpisBledu, EmailKlienta, KomentarzKlienta, null);
        }
        
        public void WyslijProblemAsync(string Aplikacja, string Klasa, string Blad, string OpisBledu, string EmailKlienta, string KomentarzKlienta, object userState) {
            if ((this.WyslijProblemOperationCompleted == null)) {
                this.WyslijProblemOperationCompleted = new System.Threading.SendOrPostCallback(this.OnWyslijProblemOperationCompleted);
            }
            this.InvokeAsync("WyslijProblem", new object[] {
                        Aplikacja,
                        Klasa,
                        Blad,
                        OpisBledu,
                        EmailKlienta,
                        KomentarzKlienta}, this.WyslijProblemOperationCompleted, userState);
        }
        
        private void OnWyslijProblemOperationCompleted(object arg) {
            if ((this.WyslijProblemCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.WyslijProblemCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}
