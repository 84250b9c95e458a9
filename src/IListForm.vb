''' <summary>
''' Contract requiring parameterless Search, Clear_Form and Clear_List subroutines from each
''' implementer.
''' </summary>
Public Interface IListForm
    Sub Search()
    Sub Clear_Form()
    Sub Clear_List()
End Interface
