#pragma warning disable 1591

namespace easyTradeTool.net.sytes.pribenix {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class verificaExisteLicencaCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal verificaExisteLicencaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(this.results[0]);
            }
        }
    }
}

#pragma warning restore 1591

namespace easyTradeTool.net.sytes.pribenix {
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")]
    public delegate void verificaExisteLicencaCompletedEventHandler(object sender, verificaExisteLicencaCompletedEventArgs e);
}
