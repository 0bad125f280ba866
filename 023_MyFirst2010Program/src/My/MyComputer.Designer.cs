#pragma warning disable 1591

namespace MyFirst2010Program.My
{
    
    // NOTA: se si esegue una modifica a questo file, le modifiche potrebbero causare un comportamento imprevisto e andranno perse se il codice viene rigenerato.
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "10.0.0.0")]
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    internal class MyComputer : global::Microsoft.VisualBasic.Devices.Computer
    {
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        [global::System.Diagnostics.DebuggerHidden()]
        public MyComputer() : 
                base()
        {
        }
    }
}

#pragma warning restore 1591
