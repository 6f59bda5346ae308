''' <summary>
''' Values shared by the forms: the documents folder and the shown company.
''' </summary>
Module variables
    Public rutaDocumentos As String
    Public gIdEmpresa As Integer
End Module
