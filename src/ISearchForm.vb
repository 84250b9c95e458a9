''' <summary>
''' Contract pairing a parameterless Decide with Search, Clear_Form and Clear_List subroutines.
''' </summary>
Public Interface ISearchForm
    Sub Search()
    Sub Decide()
    Sub Clear_Form()
    Sub Clear_List()
End Interface
