''' <summary>
''' Values shared by the forms: the documents folder, the shown company and the fill mode of the
''' grid columns.
''' </summary>
Module variables
    Public rutaDocumentos As String
    Public gIdEmpresa As Integer
    Public Const Fill As DataGridViewAutoSizeColumnMode = DataGridViewAutoSizeColumnMode.Fill
End Module
