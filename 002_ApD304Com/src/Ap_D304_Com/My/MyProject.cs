/*
 * Holds one MyComputer, created when the class is first used, and returns that same instance from
 * Computer, the member behind My.Computer.
 */
namespace Ap_D304_Com.My {
    
    [global::Microsoft.VisualBasic.HideModuleName()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "10.0.0.0")]
    internal static class MyProject {
        
        private static readonly MyComputer m_Computer = new MyComputer();
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Computer")]
        internal static MyComputer Computer {
            get {
                return m_Computer;
            }
        }
    }
}
