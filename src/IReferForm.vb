''' <summary>
''' Smallest contract here: implementers supply only parameterless Clear_Form and Search
''' subroutines.
''' </summary>
Public Interface IReferForm
    Sub Clear_Form()
    Sub Search()
End Interface
