namespace Zaswiadczenia.pl.allemex.zgloszenie {
    /// <remarks/>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void WyslijProblemCompletedEventHandler(object sender, System.ComponentModel.AsyncCompletedEventArgs e);
}
