''' <summary>
''' Template for one report run: subclasses supply Create, SetReport and SetOutputCount, and Output
''' drives them in order under a FormWait tied to the parent form. Output stores Create's DataSet in
''' OutputData; when OutputCount is 0 it shows a no-data message and returns before SetReport.
''' Otherwise SetReport must assign RptSource, which ShowViewer places in a modal frmReportViewer.
''' Create has to call SetOutputCount itself, because nothing else updates the count. ReportNumber
''' is a yyyy/MM/dd HH:mm:ss.fff timestamp fixed in the constructor and settable only inside this
''' class. Dispose only marks the instance as disposed.
''' </summary>
Public MustInherit Class BaseReport
    Implements IDisposable

    Private _source As Object
    Private _outputdata As DataSet
    Private _outputcount As Long
    Private _reportnumber As String = ""
    Private _parentform As Form

    Protected Overloads Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    Public Sub New(ByRef frm As Form)
        Me.ParentForm = frm

        Me.ReportNumber = String.Format("{0:yyyy/MM/dd HH:mm:ss.fff}", Now)
    End Sub

    Protected Property RptSource As Object
        Get
            Return Me._source
        End Get
        Set(value As Object)
            Me._source = value
        End Set
    End Property

    Protected Property OutputData As DataSet
        Get
            Return Me._outputdata
        End Get
        Set(value As DataSet)
            Me._outputdata = value
        End Set
    End Property

    Protected Property OutputCount As Long
        Get
            Return Me._outputcount
        End Get
        Set(value As Long)
            Me._outputcount = value
        End Set
    End Property

    Protected Property ReportNumber As String
        Get
            Return Me._reportnumber
        End Get
        Private Set(value As String)
            Me._reportnumber = value
        End Set
    End Property

    Private Property ParentForm As Form
        Get
            Return Me._parentform
        End Get
        Set(value As Form)
            Me._parentform = value
        End Set
    End Property

    Public Sub Output()
        Using New FormWait(Me.ParentForm)
            '表示用データを作成する
            Me.OutputData = Me.Create()

            If Not Me.IsOutPut Then
                Return
            End If

            Me.SetReport()

            'Viewer へ表示するたす
            Me.ShowViewer()
        End Using

    End Sub

    Private Function IsOutPut() As Boolean

        If Me.OutputCount = 0 Then
            MessageBox.Show("対象データがありません。処理を中断しました。", "印刷", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True

    End Function

    Private Sub ShowViewer()
        Dim frm As New frmReportViewer
        frm.CrystalReportViewer1.ReportSource = Me.RptSource
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Protected MustOverride Function Create() As System.Data.DataSet
    Protected MustOverride Sub SetReport()
    Protected MustOverride Sub SetOutputCount(ByVal cnt As Long)

End Class
