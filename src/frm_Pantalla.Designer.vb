<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Pantalla
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_Salir As Button
    Friend WithEvents TimerPartida As Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_Resultado As Label
    Friend WithEvents lbl_Titulo2 As Label
    Friend WithEvents lbl_Titulo As Label
    Friend WithEvents lbl_Titulo4 As Label
    Friend WithEvents lbl_Titulo3 As Label
    Friend WithEvents lbl_Gol As Label
    Friend WithEvents miTimerMirarTeclas As Timer
End Class
