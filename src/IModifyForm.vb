''' <summary>
''' Contract combining a read-write IsCommit flag, Commit, Search, Clear_Form and Set_CommitData
''' returning a DataTable.
''' </summary>
Public Interface IModifyForm
    Property IsCommit As Boolean
    Sub Clear_Form()
    Sub Commit()
    Function Set_CommitData() As DataTable
    Sub Search()
End Interface
