namespace Zaswiadczenia.Properties {
    
    
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {
        
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));
        
        public static Settings Default {
            get {
                return defaultInstance;
            }
        }
        
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("http://reports.example/WyslijZgloszenie.asmx")]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public string Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie {
            get {
                return ((string)(this["Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        [global::System.Configuration.UserScopedSettingAttribute()]
        public string PlikBazyDanych {
            get {
                return ((string)(this["PlikBazyDanych"]));
            }
            set {
                this["PlikBazyDanych"] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        [global::System.Configuration.UserScopedSettingAttribute()]
        public string NazwaDrukarki {
            get {
                return ((string)(this["NazwaDrukarki"]));
            }
            set {
                this["NazwaDrukarki"] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        [global::System.Configuration.UserScopedSettingAttribute()]
        public string Licencja_AktywnyKlucz {
            get {
                return ((string)(this["Licencja_AktywnyKlucz"]));
            }
            set {
                this["Licencja_AktywnyKlucz"] = value;
            }
        }
    }
}
