namespace Ap_D304_Com.My {
    
    [global::Microsoft.VisualBasic.HideModuleName()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    internal sealed class MySettingsProperty {
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::Ap_D304_Com.My.MySettings Settings {
            get {
                return global::Ap_D304_Com.My.MySettings.Default;
            }
        }
    }
}
