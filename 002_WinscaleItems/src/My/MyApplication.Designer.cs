namespace Winscale_Items.My {
    using System.ComponentModel;
    using Microsoft.VisualBasic.ApplicationServices;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic;
    using System.Diagnostics;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "10.0.0.0")]
    [EditorBrowsableAttribute(EditorBrowsableState.Never)]
    internal class MyApplication : ApplicationBase {
        
        [DebuggerNonUserCodeAttribute()]
        public MyApplication() {
        }
    }
}
