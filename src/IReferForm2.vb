''' <summary>
''' Contract splitting clearing and searching into separate header and detail operations, alongside
''' Clear_Form.
''' </summary>
Public Interface IReferForm2
    Sub Clear_Form()
    Sub Clear_Detail()
    Sub Search_Header()
    Sub Search_Detail()
End Interface
