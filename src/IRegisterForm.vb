''' <summary>
''' Declares IModifyForm's members minus Search: IsCommit, Clear_Form, Commit and
''' DataTable-returning Set_CommitData.
''' </summary>
Public Interface IRegisterForm
    Property IsCommit As Boolean
    Sub Clear_Form()
    Sub Commit()
    Function Set_CommitData() As DataTable
End Interface
