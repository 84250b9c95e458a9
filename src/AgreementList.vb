' Turns the rows currently in a DataGridView into a report data set and binds it to the
' crAgreementList report definition. The grid is passed in through the constructor. Create copies
' each grid row into a W_契約一覧表 table, records the row count, and wraps the table in a new DataSet.
' SetReport then gives the base class's OutputData to a new crAgreementList and stores the report
' in RptSource. Both are overrides of BaseReport members.
Option Explicit On

Public Class AgreementList
    Inherits BaseReport

    ' --------------------------------------------
    ' Fieldエリア
    ' --------------------------------------------
    Private _dgview As System.Windows.Forms.DataGridView ' DataGridView

    ' --------------------------------------------
    ' Property
    ' --------------------------------------------
    ' DataGridView用
    Private Property DGView() As System.Windows.Forms.DataGridView
        Get
            Return _dgview
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            _dgview = value
        End Set
    End Property


    ''' <summary>
    ''' コンストラクタメソッド
    ''' </summary>
    ''' <param name="frm"></param>
    ''' <param name="dgv"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef frm As Form, ByRef dgv As DataGridView)
        ' 基本クラスのコンストラクタ
        MyBase.New(frm)

        ' DataGridViewの設定
        DGView = dgv
    End Sub

    ' レポート用データセットの作成処理
    Protected Overrides Function Create() As System.Data.DataSet

        ' データセットの取得
        Dim dtDetail As DataSetReport.W_契約一覧表DataTable = Create_Detail()
        ' Names the table W_契約一覧表 before it is added to the DataSet, where tables are identified
        ' by name.
        dtDetail.TableName = "W_契約一覧表"

        ' 件数セット
        SetOutputCount(dtDetail.Rows.Count)

        ' データセットの設定
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        '終了
        Return ds
    End Function

    ''' <summary>
    ''' レポート出力用データの取得
    ''' </summary>
    ''' <returns>取得データテーブル</returns>
    ''' <remarks></remarks>
    Protected Function Create_Detail() As DataSetReport.W_契約一覧表DataTable

        ' テーブルの作成
        Dim dataT As New DataSetReport.W_契約一覧表DataTable
        ' Each grid row becomes one table row, in grid order. Cells are read by column name, so
        ' the grid needs a column named exactly like each field copied below.
        For Each dataG As DataGridViewRow In DGView.Rows

            ' レコードの作成
            Dim dataR As DataRow = dataT.NewRow()
            ' Text fields are copied as the string form of the cell value, so a numeric code 5 is
            ' stored as "5".
            dataR.Item("契約書番号") = dataG.Cells("契約書番号").Value.ToString
            dataR.Item("契約書種別コード") = dataG.Cells("契約書種別コード").Value.ToString
            dataR.Item("契約書種別名称") = dataG.Cells("契約書種別名称").Value.ToString
            dataR.Item("受発注区分コード") = dataG.Cells("受発注区分コード").Value.ToString
            dataR.Item("受発注区分名称") = dataG.Cells("受発注区分名称").Value.ToString
            dataR.Item("契約書名") = dataG.Cells("契約書名").Value.ToString
            dataR.Item("契約件名") = dataG.Cells("契約件名").Value.ToString
            dataR.Item("自社コード") = dataG.Cells("自社コード").Value.ToString
            dataR.Item("自社名") = dataG.Cells("自社名").Value.ToString
            dataR.Item("取引先コード１") = dataG.Cells("取引先コード１").Value.ToString
            dataR.Item("取引先名１") = dataG.Cells("取引先名１").Value.ToString
            dataR.Item("取引先コード２") = dataG.Cells("取引先コード２").Value.ToString
            dataR.Item("取引先名２") = dataG.Cells("取引先名２").Value.ToString
            dataR.Item("自社担当者コード") = dataG.Cells("自社担当者コード").Value.ToString
            dataR.Item("自社担当者名") = dataG.Cells("自社担当者名").Value.ToString
            dataR.Item("取引先担当者コード１") = dataG.Cells("取引先担当者コード１").Value.ToString
            dataR.Item("取引先担当者名１") = dataG.Cells("取引先担当者名１").Value.ToString
            dataR.Item("取引先担当者コード２") = dataG.Cells("取引先担当者コード２").Value.ToString
            dataR.Item("取引先担当者名２") = dataG.Cells("取引先担当者名２").Value.ToString
            '契約締結日
            If dataG.Cells("契約締結日").Value.ToString.Length() = 0 Then
                dataR.Item("契約締結日") = DBNull.Value
            Else
                dataR.Item("契約締結日") = dataG.Cells("契約締結日").Value.ToString
            End If
            '契約期間開始日
            If dataG.Cells("契約期間開始日").Value.ToString.Length() = 0 Then
                dataR.Item("契約期間開始日") = DBNull.Value
            Else
                dataR.Item("契約期間開始日") = dataG.Cells("契約期間開始日").Value.ToString
            End If
            '契約期間終了日
            If dataG.Cells("契約期間終了日").Value.ToString.Length() = 0 Then
                dataR.Item("契約期間終了日") = DBNull.Value
            Else
                dataR.Item("契約期間終了日") = dataG.Cells("契約期間終了日").Value.ToString
            End If
            dataT.Rows.Add(dataR)

        Next

        Return dataT

    End Function

    ''' <summary>
    ''' レポート定義ファイルの設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetReport()
        ' レポート定義の設定
        Dim rpt As New crAgreementList
        ' Binds the base class's OutputData as the report's source. RptSource keeps the configured
        ' report.
        rpt.SetDataSource(OutputData)
        RptSource = rpt
    End Sub

    ''' <summary>
    ''' 件数セット
    ''' </summary>
    ''' <param name="cnt">総出力件数</param>
    ''' <remarks></remarks>
    Protected Overrides Sub SetOutputCount(ByVal cnt As Long)
        ' Stores the count passed in by Create on the base class's OutputCount.
        OutputCount = cnt
    End Sub
End Class
