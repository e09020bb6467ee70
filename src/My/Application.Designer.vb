Option Strict On
Option Explicit On


Namespace My

    'Arranque de la aplicación: Form1 es la ventana principal, y el programa sigue abierto
    'mientras quede un formulario abierto, como el Dialog1 que muestra Form1 al cerrarse.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CambiaIcono.Form1
        End Sub
    End Class
End Namespace
