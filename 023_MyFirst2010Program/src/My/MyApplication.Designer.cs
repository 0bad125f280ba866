// Attivando l'opzione Semplifica My Application dalla pagina "Proprietà del progetto" è stato generato automaticamente questo file

#pragma warning disable 1591

namespace MyFirst2010Program.My
{
    // NOTA: se si esegue una modifica a questo file, le modifiche potrebbero causare un comportamento imprevisto e andranno perse se il codice viene rigenerato.
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "10.0.0.0")]
    internal class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase
    {
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public MyApplication()
        {
        }
    }
}

#pragma warning restore 1591
