Option Strict On
Option Explicit On


Namespace My

    'NOTE: このファイルは自動生成されます。直接変更しないでください。変更したり、
    ' ビルド エラーが発生した場合は、プロジェクト デザイナーへ移動し (プロジェクト
    ' プロパティに移動するか、またはソリューション エクスプローラーのマイ プロジェクト
    ' ノード上でダブルクリック)、アプリケーション タブ上で変更を行います。
    '
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.契約書管理S.frmMenu
        End Sub
    End Class
End Namespace
