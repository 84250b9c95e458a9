' Writes DataTables to Shift_JIS CSV files and reads such files back into a DataTable, with a save
' dialog to choose the target path. Create_CsvOutputData first flattens a grid into a table of its
' visible columns and rows. The output routines then write one label line from the column captions
' (Create_CsvLabel) and one line per row (Create_CsvBody). Every field is wrapped in quotes, with
' embedded quotes doubled using the QUATE_FIND/QUATE_CONV constants inherited from Files. Read_Csv
' goes the other way through Split_CsvLine, taking the first line as the column names.
Imports System.IO
Imports System.Text

Public Class CsvFiles : Inherits Files

    Public Sub New()
        ' 基底クラスのコンストラクタを起動して初期化
        MyBase.New()

    End Sub

#Region "CSV出力　SaveFileDialog" '
    ''' <summary>
    ''' Returns the chosen path, or "" when the dialog is cancelled, so callers must check for ""
    ''' before writing. AddExtension with DefaultExt appends ".csv" to a name typed without an
    ''' extension.
    ''' </summary>
    Public Function Show_SaveFileDialog(Optional v_defalt_file_name As String = "") As String

        'SaveFileDialogクラスのインスタンスを作成
        Dim LsaveFileDialog1 As New SaveFileDialog()

        '[ファイルの種類]に表示される選択肢を指定する
        LsaveFileDialog1.AddExtension = True                ' 拡張子がない場合自動付与
        LsaveFileDialog1.DefaultExt = "csv"                     ' 自動付与する拡張子
        LsaveFileDialog1.Filter = "CSVファイル|*.csv"
        '[ファイル名]に表示される初期ファイル名を指定する
        LsaveFileDialog1.FileName = v_defalt_file_name

        'ダイアログを表示する
        If LsaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Return LsaveFileDialog1.FileName
        Else
            Return ""
        End If

    End Function
#End Region

#Region "CSV出力　DataGridView用" 
    Public Function Create_CsvOutputData(ByVal dgv As DataGridView) As DataTable
        Dim dt As New DataTable()
        Dim clm As DataGridViewColumn
        Dim r As DataGridViewRow
        Dim dr As DataRow
        Dim c As DataGridViewCell
        Dim ClmIdx As Integer

        ' 出力データのカラム作成
        For Each clm In dgv.Columns
            ' 非表示項目はスキップ
            If clm.Visible = True Then
                ' 型指定がない場合、デフォルト(String)で作成
                If clm.ValueType Is Nothing Then
                    ' Header texts become column names. Two visible columns with the same header
                    ' text make Columns.Add throw DuplicateNameException, and an empty header gets
                    ' an automatic name such as Column1.
                    dt.Columns.Add(clm.HeaderText)
                Else
                    dt.Columns.Add(clm.HeaderText, clm.ValueType)
                End If
            End If
        Next

        ' DataGridViewの値をDataTableにコピーする
        For Each r In dgv.Rows
            ' 非表示行のデータはスキップ
            If r.Visible = True AndAlso Not r.IsNewRow Then
                dr = dt.NewRow

                ' ClmIdx counts only visible cells, so the n-th visible cell lands in the n-th
                ' column created above. Both loops go by column index, so a reordered display
                ' order is not reflected.
                ClmIdx = 0
                For Each c In r.Cells
                    If c.Visible = True Then
                        dr(ClmIdx) = c.Value
                        ClmIdx += 1
                    End If
                Next
                dt.Rows.Add(dr)
            End If
        Next

        Return dt
    End Function

    Public Sub Output_CsvForDataGridView(ByVal file_name As String, ByVal dt As DataTable)
        Dim clmCnt As Integer
        ' Shift_JISで書きこむ
        Dim sjisEnc As Encoding = Encoding.GetEncoding("Shift_JIS")
        ' Append False means an existing file at this path is overwritten, not extended.
        Dim sw As New StreamWriter(file_name, False, sjisEnc)

        clmCnt = dt.Columns.Count
        Dim clmLast As Integer = clmCnt - 1

        Dim wk_hdr As String = Create_CsvLabel(dt)
        ' ラベル行出力
        sw.Write(wk_hdr)
        ' Every line, the last one included, ends with CR+LF.
        sw.Write(vbCrLf)

        ' 明細部分CSV出力
        Dim wk_dr As DataRow
        Dim wk_csv As String
        For Each wk_dr In dt.Rows
            wk_csv = Create_CsvBody(wk_dr)
            sw.Write(wk_csv)
            sw.Write(vbCrLf)
        Next

        sw.Close()
    End Sub

    ''' <summary>
    ''' Layout: header label line, header rows, one empty line, detail label line, detail rows. The
    ''' two sections can have different columns, so the file is not a single rectangular table.
    ''' </summary>
    Public Sub Output_CsvForSales(ByVal file_name As String, ByVal hdr As DataTable, ByVal dtl As DataTable)
        Dim clmCnt As Integer
        ' Shift_JISで書きこむ
        Dim sjisEnc As Encoding = Encoding.GetEncoding("Shift_JIS")
        Dim sw As New StreamWriter(file_name, False, sjisEnc)

        clmCnt = hdr.Columns.Count
        Dim clmLast As Integer = clmCnt - 1

        Dim wkHdr_hdr As String = Create_CsvLabel(hdr)
        ' ヘッダーラベル行出力
        sw.Write(wkHdr_hdr)
        sw.Write(vbCrLf)

        ' ヘッダー部分CSV出力
        Dim wkHdr_dr As DataRow
        Dim wkHdr_csv As String
        For Each wkHdr_dr In hdr.Rows
            wkHdr_csv = Create_CsvBody(wkHdr_dr)
            sw.Write(wkHdr_csv)
            sw.Write(vbCrLf)
        Next

        ' ヘッダーと明細の間に空行を挿入
        sw.Write(vbCrLf)

        ' clmCnt and clmLast are recomputed for the detail table, but the label and body builders
        ' work out their own column counts.
        clmCnt = dtl.Columns.Count
        clmLast = clmCnt - 1

        Dim wkDtl_hdr As String = Create_CsvLabel(dtl)
        ' 明細ラベル行出力
        sw.Write(wkDtl_hdr)
        sw.Write(vbCrLf)

        ' 明細部分CSV出力
        Dim wkDtl_dr As DataRow
        Dim wkDtl_csv As String
        For Each wkDtl_dr In dtl.Rows
            wkDtl_csv = Create_CsvBody(wkDtl_dr)
            sw.Write(wkDtl_csv)
            sw.Write(vbCrLf)
        Next

        sw.Close()
    End Sub

    ''' <summary>
    ''' Caption equals the column name unless it was set separately. A caption like say "hi" is
    ''' written as "say ""hi""". Commas go between fields only, never after the last one.
    ''' </summary>
    Private Function Create_CsvLabel(ByVal dt As DataTable) As String
        Dim clmCnt As Integer
        Dim clmLast As Integer
        Dim csv_label As StringBuilder

        ' ヘッダーの項目数分ループ
        clmCnt = dt.Columns.Count
        clmLast = clmCnt - 1

        csv_label = New StringBuilder(1000)
        For j As Integer = 0 To clmCnt - 1
            ' ヘッダー要素取得
            Dim wkCaption As String = dt.Columns(j).Caption
            ' "は""に変換する
            If wkCaption.IndexOf(QUATE_FIND) > -1 Then
                wkCaption = wkCaption.Replace(QUATE_FIND, QUATE_CONV)
            End If
            ' 文字列を「"」で囲む
            csv_label.Append(QUATE_FIND)
            csv_label.Append(wkCaption)
            csv_label.Append(QUATE_FIND)
            ' 末項目でなければ カンマをつける
            If clmLast > j Then
                csv_label.Append(","c)
            End If
        Next

        Return csv_label.ToString()
    End Function

    Private Function Create_CsvBody(ByVal dr As DataRow) As String
        Dim clmCnt As Integer
        Dim clmLast As Integer
        Dim csv_body As StringBuilder
        Dim wk_date As Date

        ' ヘッダーの項目数分ループ
        clmCnt = dr.ItemArray().Count
        clmLast = clmCnt - 1

        csv_body = New StringBuilder(1000)
        For j As Integer = 0 To clmCnt - 1
            ' データ要素取得
            Dim wkData As String = dr(j).ToString
            ' Date型がデータの場合、yyyy/MM/dd形式に変換する
            If dr(j).GetType().Name = "DateTime" Then
                If DateTime.TryParse(wkData, wk_date) Then
                    wkData = wk_date.ToString("yyyy/MM/dd")
                End If
            End If

            ' "は""に変換する
            If wkData.IndexOf(QUATE_FIND) > -1 Then
                wkData = wkData.Replace(QUATE_FIND, QUATE_CONV)
            End If
            ' 文字列を「"」で囲む
            csv_body.Append(QUATE_FIND)
            csv_body.Append(wkData)
            csv_body.Append(QUATE_FIND)
            ' 末項目でなければ カンマをつける
            If clmLast > j Then
                csv_body.Append(","c)
            End If
        Next

        Return csv_body.ToString()
    End Function


#End Region

#Region "読み込み処理"
    ''' <summary>
    ''' Each physical line is one record, so a quoted value that contains a line break is split
    ''' across records. The first line defines the columns. A later line with more fields than
    ''' columns makes dr(clmNo) throw, and one with fewer leaves the remaining columns DBNull. An
    ''' empty file returns a table with no columns.
    ''' </summary>
    Public Function Read_Csv(ByVal file_name As String) As DataTable
        Dim dt As New DataTable()
        Dim rowCnt As Integer
        Dim rowVal As String
        Dim clmVals() As String
        Dim clmVal As String
        Dim clmNo As Integer
        Dim dr As DataRow

        ' Shift_JISで読み込む
        Dim sjisEnc As Encoding = Encoding.GetEncoding("Shift_JIS")
        Dim sr As New StreamReader(file_name, sjisEnc)
        Try

            ' テキストと推測されるファイルをCSVとして読み込む
            rowCnt = 0
            While sr.EndOfStream = False
                rowVal = sr.ReadLine

                ' コンマによるファイル分割を設定する
                clmVals = Split_CsvLine(rowVal)

                If rowCnt = 0 Then
                    ' DataTableを生成する（カラム名）
                    For Each clmVal In clmVals
                        '  項目文字列の前後にある余計な""を取り除く
                        If clmVal.StartsWith(QUATE_FIND) Then
                            ' Only one quote is stripped from each end. Doubled quotes inside stay
                            ' doubled, so a field written as "a""b" reads back as a""b.
                            clmVal = clmVal.Substring(1)
                        End If
                        If clmVal.EndsWith(QUATE_FIND) Then
                            clmVal = clmVal.Substring(0, clmVal.Length - 1)
                        End If
                        dt.Columns.Add(clmVal)
                    Next
                Else
                    ' データ行作成
                    dr = dt.NewRow()
                    clmNo = 0
                    For Each clmVal In clmVals
                        '  項目文字列の前後にある余計な""を取り除く
                        If clmVal.StartsWith(QUATE_FIND) Then
                            clmVal = clmVal.Substring(1)
                        End If
                        If clmVal.EndsWith(QUATE_FIND) Then
                            clmVal = clmVal.Substring(0, clmVal.Length - 1)
                        End If
                        dr(clmNo) = clmVal
                        clmNo += 1
                    Next

                    ' データ行をテーブルに追加
                    dt.Rows.Add(dr)
                End If

                rowCnt = rowCnt + 1
            End While

        Finally
            sr.Close()
        End Try

        Return (dt)
    End Function

    ''' <summary>
    ''' Each quote flips inQuote, so commas inside quotes stay in the field, and the quotes
    ''' themselves stay in the returned text. Example: "a,b",c splits into "a,b" (with quotes) and
    ''' c. An empty line gives one empty field, and a trailing comma gives a trailing empty field.
    ''' </summary>
    Private Function Split_CsvLine(ByVal line As String) As String()
        Dim vals As New List(Of String)
        Dim inQuote As Boolean = False
        Dim start As Integer = 0
        For i As Integer = 0 To line.Length - 1
            If line(i) = """"c Then
                inQuote = Not inQuote
            ElseIf line(i) = ","c AndAlso Not inQuote Then
                vals.Add(line.Substring(start, i - start))
                start = i + 1
            End If
        Next
        vals.Add(line.Substring(start))
        Return vals.ToArray()
    End Function


#End Region

End Class
