''' <summary> Restrictions </summary>
Public Class Restrictions
    Implements IDisposable

#Region "IDisposable Support"
    ''' <summary>
    ''' Becomes True on the first Dispose call. The class keeps no other instance state, so this
    ''' flag is the only thing disposal changes.
    ''' </summary>
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' The public Dispose calls this with True. The flag check lets repeated calls pass through
    ''' without harm.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' Disposal is already complete at this point, so this tells the runtime not to run a
        ' finalizer for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region " Property "
    ''' <summary>( <c> True </c> 顧客数が規定数未満 . <c> False </c> 規定数以上 .</summary>
    Public Shared ReadOnly Property IsAddCustomer() As Boolean
        Get
            ' Every read runs a new count query, so the result reflects the customer table at that
            ' moment. With 4 rows this returns True; with 5 or more it returns False.
            If GetCount_Customer() < 5 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>( <c> True </c> 担当者数が規定数未満 . <c> False </c> 規定数以上 .</summary>
    Public Shared ReadOnly Property IsAddCharge() As Boolean
        Get
            ' Applies the same cap of 5 to the charge table.
            If GetCount_Charge() < 5 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>( <c> True </c> 契約書種別数が規定数未満 . <c> False </c> 規定数以上 .</summary>
    Public Shared ReadOnly Property IsAddContractClass() As Boolean
        Get
            ' Applies the same cap of 5 to the contract class table.
            If GetCount_ContractClass() < 5 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>( <c> True </c> 案件数が規定数未満 . <c> False </c> 規定数以上 .</summary>
    Public Shared ReadOnly Property IsAddAgreement() As Boolean
        Get
            ' Agreements have a higher cap of 10. With 9 rows this returns True; with 10 it
            ' returns False.
            If GetCount_Agreement() < 10 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
#End Region

#Region " Method (private) "
    ''' <summary>
    ''' Opens a Jet OleDb wrapper for this one query. The Using block disposes it even if Fill
    ''' throws. The method returns the row count of M_取引先.
    ''' </summary>
    Private Shared Function GetCount_Customer() As Integer
        Using Db As New OleDbWrapper_for_Jet
            Dim Sql As New Text.StringBuilder(500)
            ' COUNT over a constant literal counts every row and yields a single row in column 件数.
            Sql.Append(" SELECT COUNT('X') AS 件数")
            Sql.Append(" FROM M_取引先 ")

            Dim Dt As New Data.DataTable
            Dt = Db.Fill(Sql.ToString)
            ' A missing row or a null count is treated as zero, which makes the matching limit
            ' property return True.
            If Dt.Rows.Count = 0 OrElse Dt.Rows(0)("件数").Equals(DBNull.Value) Then
                Return 0
            End If

            Dim Dr As Data.DataRow = Dt.Rows(0)
            ' Reads the count as a string and converts it back with Conv.String_To_Integer, so "3"
            ' becomes 3.
            Return Conv.String_To_Integer(Dr("件数").ToString)
        End Using
    End Function

    ''' <summary>
    ''' Uses the same query pattern as the customer count, but against M_担当者.
    ''' </summary>
    Private Shared Function GetCount_Charge() As Integer
        Using Db As New OleDbWrapper_for_Jet
            Dim Sql As New Text.StringBuilder(500)
            Sql.Append(" SELECT COUNT('X') AS 件数")
            Sql.Append(" FROM M_担当者 ")

            Dim Dt As New Data.DataTable
            Dt = Db.Fill(Sql.ToString)
            If Dt.Rows.Count = 0 OrElse Dt.Rows(0)("件数").Equals(DBNull.Value) Then
                Return 0
            End If

            Dim Dr As Data.DataRow = Dt.Rows(0)
            Return Conv.String_To_Integer(Dr("件数").ToString)
        End Using
    End Function

    ''' <summary>
    ''' Uses the same query pattern, counting rows in M_契約書種別.
    ''' </summary>
    Private Shared Function GetCount_ContractClass() As Integer
        Using Db As New OleDbWrapper_for_Jet
            Dim Sql As New Text.StringBuilder(500)
            Sql.Append(" SELECT COUNT('X') AS 件数")
            Sql.Append(" FROM M_契約書種別 ")

            Dim Dt As New Data.DataTable
            Dt = Db.Fill(Sql.ToString)
            If Dt.Rows.Count = 0 OrElse Dt.Rows(0)("件数").Equals(DBNull.Value) Then
                Return 0
            End If

            Dim Dr As Data.DataRow = Dt.Rows(0)
            Return Conv.String_To_Integer(Dr("件数").ToString)
        End Using
    End Function

    ''' <summary>
    ''' Uses the same query pattern, counting rows in T_契約 for the agreement limit.
    ''' </summary>
    Private Shared Function GetCount_Agreement() As Integer
        Using Db As New OleDbWrapper_for_Jet
            Dim Sql As New Text.StringBuilder(500)
            Sql.Append(" SELECT COUNT('X') AS 件数")
            Sql.Append(" FROM T_契約 ")

            Dim Dt As New Data.DataTable
            Dt = Db.Fill(Sql.ToString)
            If Dt.Rows.Count = 0 OrElse Dt.Rows(0)("件数").Equals(DBNull.Value) Then
                Return 0
            End If

            Dim Dr As Data.DataRow = Dt.Rows(0)
            Return Conv.String_To_Integer(Dr("件数").ToString)
        End Using
    End Function
#End Region

End Class
