''' <summary>
''' Main form for company and position upkeep. On load it fills the company combo from the database.
''' Each change of the combo marks that company as selected, stores its id in mNumEmpresa and
''' variables.gIdEmpresa, and rebuilds the positions grid and the factors grid for it. Selecting a
''' position row reloads mPuesto from the database, shows its photo and redraws the chart from its
''' factor record; the photo and video buttons then act on that mPuesto. Add, modify and delete
''' handlers open the dialog forms' default instances modally and afterwards rebuild the combo or
''' grids they affect.
''' </summary>
Public Class Entrada

    ''' <summary>
    ''' Id of the company in use; every check treats 0 as no company, and SeleccionarEmpresa resets
    ''' it to 0 before looking for the stored selection.
    ''' </summary>
    Dim mNumEmpresa As Integer = 0
    ''' <summary>
    ''' Holds the stored selected company; the add, modify and delete handlers replace it with a new
    ''' instance before calling SeleccionarEmpresa.
    ''' </summary>
    Dim Empresa As New DatosEmpresaR
    ''' <summary>
    ''' Company table bound to cbEmpresas, with idEmpresa as value and nomEmpresa as display text.
    ''' </summary>
    Dim EmpresaDt As New DataTable
    Dim mAccesoDatosEmpresa As New DatosEmpresa


    ''' <summary>
    ''' Current position record, shared by the selection handler, the photo buttons and the video
    ''' button; grdPuestos_SelectionChanged reloads it from the database for the chosen row.
    ''' </summary>
    Dim mPuesto As New DatosPuestos
    ''' <summary>
    ''' Last position list read for the company; several methods overwrite it, and
    ''' btModificarPuesto_Click reads the copy left by ConfigurarTablaPuestos.
    ''' </summary>
    Dim mPuestosDt As New DataTable
    Dim mAccesoDatosPuestos As New AccesoDatosPuestos

    Private Sub Entrada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form covers the screen's working area, which leaves out the taskbar, and is placed
        ' at its top-left corner.
        Me.Width = My.Computer.Screen.WorkingArea.Width
        Me.Height = My.Computer.Screen.WorkingArea.Height
        Me.Left = 0
        Me.Top = 0

        'Guardamos la ruta de la carpeta ALLUSERSPROFILE que contiene Documentos y Ajustes (XP())

        variables.rutaDocumentos = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE")

        ' LlenarGraficas runs after the company is loaded, so the chart ends up with its fixed
        ' values even if loading the company already drew a position's chart.
        SeleccionarEmpresa()
        LlenarGraficas()

    End Sub


    Private Sub btAnadirEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnadirEmpresa.Click
        ' -1 is passed here, whereas btModificarEmpresa_Click passes the current company id.
        frmDatosEmpresa.CargarEmpresa(-1)
        frmDatosEmpresa.ShowDialog()
        ' A Cancel result leaves combo and grids untouched; any other result reloads the company
        ' list.
        If frmDatosEmpresa.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Else
            Empresa = New DatosEmpresaR
            Call SeleccionarEmpresa()
            ' Moving to the last entry of the reloaded list raises SelectedIndexChanged, which
            ' marks that company in the database and rebuilds its grids.
            cbEmpresas.SelectedIndex = cbEmpresas.Items.Count - 1
        End If

    End Sub

    Private Sub btModificarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btModificarEmpresa.Click
        frmDatosEmpresa.CargarEmpresa(mNumEmpresa)
        frmDatosEmpresa.ShowDialog()

        If frmDatosEmpresa.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Else
            ' The list is reloaded so the changes made in the dialog show in the combo.
            Empresa = New DatosEmpresaR
            Call SeleccionarEmpresa()
        End If
    End Sub

    Private Sub btBorrarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorrarEmpresa.Click
        Dim mResultadoBorrado As Windows.Forms.DialogResult
        ' Button2 is the default, so pressing Enter answers No and nothing is deleted.
        mResultadoBorrado = MessageBox.Show("¿Quiere eliminar la empresa " & cbEmpresas.Text.ToString & "?", "Eliminar la empresa", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If mResultadoBorrado = Windows.Forms.DialogResult.Yes Then
            frmDatosEmpresa.BorrarEmpresa(mNumEmpresa)

            ' After deletion the list is reloaded and the company still marked as selected in the
            ' database, if any, is picked again.
            Empresa = New DatosEmpresaR
            Call SeleccionarEmpresa()
        End If
    End Sub


    ''' <summary>
    ''' Reloads the company list and restores the stored selection: mNumEmpresa starts at 0, takes
    ''' Empresa.idEmpresa when that is non-zero, and is copied to variables.gIdEmpresa either way.
    ''' With no companies at all, the combo, mNumEmpresa and the global keep their previous values.
    ''' </summary>
    Public Sub SeleccionarEmpresa()

        EmpresaDt = mAccesoDatosEmpresa.ObtenerDatos()
        If EmpresaDt.Rows.Count > 0 Then
            mNumEmpresa = 0
            Empresa.AsignarDatos(mAccesoDatosEmpresa.ObtenerEmpresaSeleccionada)

            ' ValueMember and DisplayMember are set before DataSource so that, when binding raises
            ' selection events, SelectedValue already returns idEmpresa for the CInt in
            ' CambiarEmpresaSeleccionada.
            cbEmpresas.ValueMember = "idEmpresa"
            cbEmpresas.DisplayMember = "nomEmpresa"
            cbEmpresas.DataSource = EmpresaDt

            If Not Empresa.idEmpresa = 0 Then
                ' Setting SelectedValue moves the combo to that company, and when the index
                ' changes the SelectedIndexChanged handler rebuilds both grids for it.
                cbEmpresas.SelectedValue = Empresa.idEmpresa
                mNumEmpresa = Empresa.idEmpresa
            End If

            If Not mNumEmpresa = 0 Then
                'esto para darle el valor a la variable global
                variables.gIdEmpresa = mNumEmpresa


                ' Delete and modify are enabled once a company id is known; nothing in this method
                ' disables them when the id stays 0.
                btBorrarEmpresa.Enabled = True
                btModificarEmpresa.Enabled = True

                'Seleccionamos los puestos de la empresa
                mPuestosDt = mAccesoDatosPuestos.SeleccionarPuestosPorEmpresa(mNumEmpresa)

                If mPuestosDt.Rows.Count > 0 Then
                    'Configuramos la tabla de puestos y factores
                Else
                    'No hay puestos de la empresa
                End If
            Else
                ' mNumEmpresa is 0 in this branch, so the global id becomes 0 as well.
                variables.gIdEmpresa = mNumEmpresa
            End If


        Else
            'No hay empresas dadas de alta
        End If

    End Sub

    ''' <summary>
    ''' Order matters: CambiarEmpresaSeleccionada must update mNumEmpresa before both grids are
    ''' rebuilt from it.
    ''' </summary>
    Private Sub cbNomEmpresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEmpresas.SelectedIndexChanged

        Call CambiarEmpresaSeleccionada()
        Call ConfigurarTablaPuestos(mNumEmpresa)
        Call ConfigurarTablaFactores(mNumEmpresa)

    End Sub

    ''' <summary>
    ''' Reads the company id from the combo, persists it as the selected company and publishes it in
    ''' variables.gIdEmpresa. With no item selected (index -1) or an empty list, mNumEmpresa and the
    ''' global keep their previous values.
    ''' </summary>
    Public Sub CambiarEmpresaSeleccionada()
        'Marcamos la empresa seleccionada
        If cbEmpresas.SelectedIndex >= 0 And cbEmpresas.Items.Count > 0 Then
            ' SelectedValue is the idEmpresa column because of the ValueMember set in
            ' SeleccionarEmpresa.
            mNumEmpresa = CInt(cbEmpresas.SelectedValue)
            mAccesoDatosEmpresa.MarcarEmpresaSeleccionada(mNumEmpresa)
            'esto para darle el valor a la variable global
            variables.gIdEmpresa = mNumEmpresa

            If Not mNumEmpresa = 0 Then
                'esto para darle el valor a la variable global
                variables.gIdEmpresa = mNumEmpresa
            End If

            ' Else lo dejamos con el valor que tenía
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds grdPuestos for the given company: three text columns (hidden id, name, number of
    ''' workers) and one row per stored position. idEmpresa is only read, never changed.
    ''' </summary>
    Private Sub ConfigurarTablaPuestos(ByRef idEmpresa As Integer)

        ' On the first call this creates the three columns; later calls keep them and only restyle
        ' them.
        grdPuestos.ColumnCount = 3
        grdPuestos.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grdPuestos.RowHeadersWidth = 5

        grdPuestos.ReadOnly = True
        grdPuestos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grdPuestos.AllowUserToAddRows = False
        grdPuestos.AllowUserToDeleteRows = False
        grdPuestos.AllowUserToResizeColumns = False
        grdPuestos.AllowUserToResizeRows = False
        '0
        grdPuestos.Columns(0).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdPuestos.Columns(0).Width = 50
        grdPuestos.Columns(0).HeaderText = "idPuesto"
        grdPuestos.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdPuestos.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
        ' The column stays hidden but holds the idPuesto that the handlers read back from the
        ' selected row.
        grdPuestos.Columns(0).Visible = False

        '1
        grdPuestos.Columns(1).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdPuestos.Columns(1).Width = 250
        grdPuestos.Columns(1).HeaderText = "Nombre puesto"
        grdPuestos.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdPuestos.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
        grdPuestos.Columns(1).Visible = True

        '2
        grdPuestos.Columns(2).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdPuestos.Columns(2).Width = 100
        grdPuestos.Columns(2).HeaderText = "Nº Trabajadores"
        grdPuestos.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdPuestos.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
        grdPuestos.Columns(2).Visible = True

        'Borramos las filas de la tabla de puestos
        grdPuestos.Rows.Clear()

        ' mPuestosDt keeps this table after the call, so callers can test its row count.
        mPuestosDt = mAccesoDatosPuestos.SeleccionarPuestosPorEmpresa(idEmpresa)

        If mPuestosDt.Rows.Count > 0 Then
            ' Because the grid was just cleared, the row added in pass w has index w, which the
            ' Item(column, w) calls rely on.
            For w = 0 To mPuestosDt.Rows.Count - 1
                ' Adding the first row selects it, and the selection handler then shows the
                ' position that mPuesto holds.
                mPuesto.AsignarDatos(mPuestosDt.Rows(w))

                grdPuestos.Rows.Add()
                grdPuestos.Item(0, w).Value = mPuesto.idPuesto
                grdPuestos.Item(1, w).Value = mPuesto.Puesto
                grdPuestos.Item(2, w).Value = mPuesto.trabajadores

            Next
            ' The first row stays selected, so mPuesto goes back to its record.
            mPuesto.AsignarDatos(mPuestosDt.Rows(0))
        End If


    End Sub

    ''' <summary>
    ''' NumeroEmpresa is set before ShowDialog so the dialog works with the current company;
    ''' disposing the default instance afterwards makes the next use start from a new form.
    ''' </summary>
    Private Sub btAnadirPuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnadirPuesto.Click
        frmPuestoDatos.NumeroEmpresa(mNumEmpresa)
        frmPuestoDatos.ShowDialog()
        frmPuestoDatos.Dispose()

        mPuestosDt = mAccesoDatosPuestos.SeleccionarPuestosPorEmpresa(mNumEmpresa)
        ' The list is read only to decide whether to rebuild; with no positions the grid keeps its
        ' current rows.
        If mPuestosDt.Rows.Count > 0 Then
            Call ConfigurarTablaPuestos(mNumEmpresa)
            ' Column 1 is targeted because column 0 is hidden and a hidden cell cannot become
            ' CurrentCell; focus moves to the last row.
            grdPuestos.CurrentCell = grdPuestos.Rows(grdPuestos.RowCount - 1).Cells(1)
        Else
            'No  hay puestos
        End If


    End Sub


    Private Sub btModificarPuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btModificarPuesto.Click
        Dim mIdPuesto As Decimal
        Dim mPos As Integer


        If grdPuestos.RowCount > 0 Then
            mIdPuesto = CDec(grdPuestos.SelectedCells(0).Value)
            ' The row index is saved before the dialog because ConfigurarTablaPuestos clears and
            ' refills every row.
            mPos = grdPuestos.CurrentRow.Index

            frmPuestoDatos.NumeroEmpresa(mNumEmpresa)
            frmPuestoDatos.ModificarPuesto(mIdPuesto)
            frmPuestoDatos.ShowDialog()
            frmPuestoDatos.Dispose()

            Call ConfigurarTablaPuestos(mNumEmpresa)


            If mPuestosDt.Rows.Count > 0 Then
                'si hay puestos no hacemos nada
            Else
                'No hay puestos
            End If

            ' The saved index is selected again, which matches the edited position as long as the
            ' rebuilt list keeps the same order.
            grdPuestos.Rows.Item(mPos).Selected = True
            grdPuestos.CurrentCell = grdPuestos.Rows(mPos).Cells(1)
        End If


    End Sub

    Private Sub btBorrarPuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorrarPuesto.Click
        Dim mIdPuesto As Integer
        Dim mResultadoBorrado As Windows.Forms.DialogResult

        If grdPuestos.RowCount > 0 Then
            ' The id is read before the confirmation, so the row selected at the click is the one
            ' deleted.
            mIdPuesto = CInt(grdPuestos.SelectedCells(0).Value)
            mResultadoBorrado = MessageBox.Show("¿Quiere borrar los datos de este puesto?", "Borrar puesto", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If mResultadoBorrado = Windows.Forms.DialogResult.Yes Then
                'Borramos de la BBDD
                mAccesoDatosPuestos.BorrarPuestoIdPuesto(mIdPuesto)

                'Acutalizamos la tabla
                mPuestosDt = mAccesoDatosPuestos.SeleccionarPuestosPorEmpresa(mNumEmpresa)
                ' The last-row focus is set on the old grid before it is rebuilt; both branches
                ' rebuild the positions grid and the factors grid, so the deleted position's
                ' factor rows no longer appear.
                If mPuestosDt.Rows.Count > 0 Then

                    grdPuestos.CurrentCell = grdPuestos.Rows(grdPuestos.RowCount - 1).Cells(1)
                    Call ConfigurarTablaPuestos(mNumEmpresa)
                    Call ConfigurarTablaFactores(mNumEmpresa)
                Else
                    'No hay puestos
                    Call ConfigurarTablaPuestos(mNumEmpresa)
                    Call ConfigurarTablaFactores(mNumEmpresa)
                End If
            End If
        End If
    End Sub


    Private Sub btVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVideo.Click
        ' mPuesto is the record last loaded by grdPuestos_SelectionChanged; Show opens the form
        ' without blocking this one.
        frmVideoFoto.EntrarDatosPuestos("psicoBelvivo", mPuesto)
        frmVideoFoto.Show()
    End Sub

    Private Sub btBorrarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorrarFoto.Click
        Dim mResultadoBorrado As Windows.Forms.DialogResult

        ' The photo is deleted only when the factors grid has rows; the No default guards against
        ' an accidental Enter.
        If grdFactores.RowCount > 0 Then
            mResultadoBorrado = MessageBox.Show("¿Quiere borrar la foto asociada a este puesto?", "Borrar foto", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If mResultadoBorrado = Windows.Forms.DialogResult.Yes Then
                'Borramos la foto
                picFoto.BackgroundImage = Nothing
                picFoto.Image = Nothing
                mPuesto.rutaFoto = ""
                ' GuardarFoto writes mPuesto with the empty path and enables btBorrarFoto, so the
                ' button can only be disabled after that call.
                GuardarFoto()
                Me.btBorrarFoto.Enabled = False
            End If
        End If

    End Sub
    Private Sub btCargarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCargarFoto.Click

        Dim mDiaglogoCargarFoto As New OpenFileDialog
        ' Filter entries come in description and pattern pairs; the last one accepts any file, and
        ' a file that is not an image is caught below.
        mDiaglogoCargarFoto.Filter = "Archivos de imagen (JPG)|*.jpg|Imagen de mapa de bits (BMP)|*.bmp|Imagen GIF|*.gif|Otros|*.*"
        mDiaglogoCargarFoto.Title = "Seleccionar un archivo de imagen"

        If grdFactores.RowCount > 0 Then
            Try
                If mDiaglogoCargarFoto.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If Not mDiaglogoCargarFoto.FileName = "" Then
                        ' Image.FromFile throws for a file that is not a readable image, so the
                        ' catch shows the error before the path reaches mPuesto or the database.
                        picFoto.BackgroundImage = Image.FromFile(mDiaglogoCargarFoto.FileName)
                        picFoto.BackgroundImageLayout = ImageLayout.Stretch
                        'Guardamos la foto y la ruta de la foto
                        picFoto.Image = Nothing

                        ' The id comes from the selected grdPuestos row, while mPuesto is the
                        ' record the selection handler loaded for that row.
                        Dim mIdPuesto As Integer = CInt(grdPuestos.SelectedCells(0).Value)

                        ' Only the file path is stored, not the image; grdPuestos_SelectionChanged
                        ' reloads the picture from it later and shows the error image if the file
                        ' is gone.
                        mPuesto.rutaFoto = mDiaglogoCargarFoto.FileName.ToString()
                        mAccesoDatosPuestos.ActualizarPuesto(mPuesto, mIdPuesto)

                        Me.btBorrarFoto.Enabled = True

                    End If
                End If


            Catch ex As Exception
                'Imagen no válida
                MessageBox.Show("El archivo seleccionado no es válido como imagen", "Error Imagen", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Persists the whole mPuesto, including rutaFoto, under the id of the selected grdPuestos row,
    ''' then enables photo deletion.
    ''' </summary>
    Public Sub GuardarFoto()
        Dim mIdPuesto As Integer = CInt(grdPuestos.SelectedCells(0).Value)
        mAccesoDatosPuestos.ActualizarPuesto(mPuesto, mIdPuesto)
        Me.btBorrarFoto.Enabled = True
    End Sub


    ''' <summary>
    ''' Rebuilds grdFactores for the company: one row per factor record of each of its positions,
    ''' holding values, band icons from ColorFondoFactor and an edit icon in column 10.
    ''' </summary>
    Private Sub ConfigurarTablaFactores(ByRef idEmpresa As Integer)

        ' New column objects are made on every call, to be inserted after the three text columns.
        Dim cellFC_1 As New DataGridViewImageColumn
        Dim cellFC_2 As New DataGridViewImageColumn
        Dim cellFC_3 As New DataGridViewImageColumn
        Dim cellFC_4 As New DataGridViewImageColumn
        Dim cellFC_5 As New DataGridViewImageColumn
        Dim cellFCIco_1 As New DataGridViewTextBoxColumn
        Dim cellFCIco_2 As New DataGridViewTextBoxColumn
        Dim cellFCIco_3 As New DataGridViewTextBoxColumn


        ' Setting ColumnCount to 3 removes the columns inserted by an earlier call, so the eight
        ' extra columns are added anew instead of piling up.
        grdFactores.ColumnCount = 3
        grdFactores.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grdFactores.RowHeadersWidth = 5

        grdFactores.ReadOnly = True
        grdFactores.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grdFactores.AllowUserToAddRows = False
        grdFactores.AllowUserToDeleteRows = False
        grdFactores.AllowUserToResizeColumns = False
        grdFactores.AllowUserToResizeRows = False

        '0
        grdFactores.Columns(0).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(0).Width = 50
        grdFactores.Columns(0).HeaderText = "idFactor"
        grdFactores.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdFactores.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
        grdFactores.Columns(0).Visible = False

        '1
        grdFactores.Columns(1).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(1).Width = 100
        grdFactores.Columns(1).HeaderText = "Nombre puesto"
        grdFactores.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdFactores.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
        grdFactores.Columns(1).Visible = True

        '2
        grdFactores.Columns(2).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(2).Width = 150
        grdFactores.Columns(2).HeaderText = "Tiempo de trabajo"
        grdFactores.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
        grdFactores.Columns(2).Visible = True

        '3
        grdFactores.Columns.Insert(3, cellFC_1)
        ' Columns 3, 5, 7, 9 and 10 are 20-pixel image columns; 4, 6 and 8 are text columns with
        ' headers.
        grdFactores.Columns(3).Width = 20
        grdFactores.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        '4
        grdFactores.Columns.Insert(4, cellFCIco_1)
        grdFactores.Columns(4).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(4).Width = 150
        grdFactores.Columns(4).HeaderText = "Condiciones ambientales"
        grdFactores.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
        grdFactores.Columns(4).Visible = True

        '5
        grdFactores.Columns.Insert(5, cellFC_2)
        grdFactores.Columns(5).Width = 20
        grdFactores.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

        ' 6
        grdFactores.Columns.Insert(6, cellFCIco_2)
        grdFactores.Columns(6).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(6).Width = 150
        grdFactores.Columns(6).HeaderText = "Control y liderazgo"
        grdFactores.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        grdFactores.Columns(6).Visible = True

        '7
        grdFactores.Columns.Insert(7, cellFC_3)
        grdFactores.Columns(7).Width = 20
        grdFactores.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable

        ' 8
        grdFactores.Columns.Insert(8, cellFCIco_3)
        grdFactores.Columns(8).HeaderCell.Style.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Pixel)
        grdFactores.Columns(8).Width = 150
        grdFactores.Columns(8).HeaderText = "Comunicación "
        grdFactores.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdFactores.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
        grdFactores.Columns(8).Visible = True

        '9
        grdFactores.Columns.Insert(9, cellFC_4)
        grdFactores.Columns(9).Width = 20
        grdFactores.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable

        ' 10
        grdFactores.Columns.Insert(10, cellFC_5)
        grdFactores.Columns(10).Width = 20
        grdFactores.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable


        'Borramos las filas de la tabla de factores
        grdFactores.Rows.Clear()

        Dim mFactoresDatos As New DatosFactores
        Dim mFactoresDt As DataTable
        Dim mAccesoDatosFactores As New AccesoDatosFactores

        Dim mPuestoDatos As New DatosPuestos
        Dim mPuestoDt As DataTable

        mPuestoDt = mAccesoDatosPuestos.SeleccionarPuestosPorEmpresa(idEmpresa)
        ' Positions are read again here into local variables, so mPuesto and mPuestosDt are left
        ' as they were.
        If mPuestoDt.Rows.Count > 0 Then

            For w = 0 To mPuestoDt.Rows.Count - 1
                mPuestoDatos.AsignarDatos(mPuestoDt.Rows(w))
                'Seleccionamos los factores 
                mFactoresDt = mAccesoDatosFactores.SeleccionarFactoresporPuesto(mPuestoDatos.idPuesto)
                ' Positions without factor records add no rows.
                If mFactoresDt.Rows.Count > 0 Then

                    'Recorremos los factores para llenar la tabla de factores
                    For s = 0 To mFactoresDt.Rows.Count - 1
                        'leemos un factor
                        mFactoresDatos.AsignarDatos(mFactoresDt.Rows(s))

                        ' Rows.Add returns the new index, which is used instead of s because rows
                        ' from all positions go into the same grid.
                        Dim mFila As Integer = grdFactores.Rows.Add()
                        ' Column 0 gets the factor record's idPuesto, which a click on column 10
                        ' passes to frmFactores.
                        grdFactores.Item(0, mFila).Value = mFactoresDatos.idPuesto
                        grdFactores.Item(1, mFila).Value = mPuestoDatos.Puesto
                        grdFactores.Item(2, mFila).Value = mFactoresDatos.facAtot
                        ' Example: facAtot 2.4 falls in the band from 2 to 3 and gets ImageList1
                        ' image 2.
                        grdFactores.Item(3, mFila).Value = ColorFondoFactor(mFactoresDatos.facAtot)
                        grdFactores.Item(4, mFila).Value = mFactoresDatos.facBtot
                        grdFactores.Item(5, mFila).Value = ColorFondoFactor(mFactoresDatos.facBtot)

                        ' Columns 6 to 10 get the same fixed values on every row, not values from
                        ' the factor record.
                        grdFactores.Item(6, mFila).Value = 2
                        grdFactores.Item(7, mFila).Value = ImageList1.Images(3)

                        grdFactores.Item(8, mFila).Value = 3
                        grdFactores.Item(9, mFila).Value = ImageList1.Images(4)
                        grdFactores.Item(10, mFila).Value = ImageListIco.Images(1)

                    Next

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps a value to one of five ImageList1 images in unit bands: [0,1) gives image 0, [1,2)
    ''' image 1, up to [4,5) image 4. Example: 3.0 gives image 3 and 4.99 gives image 4. Negative
    ''' values, 5 or more, and NaN match no band, and Nothing is returned.
    ''' </summary>
    Public Function ColorFondoFactor(ByVal valor As Double) As Bitmap
        Dim mImagenIco As Bitmap

        If valor >= 0 And valor < 1 Then
            mImagenIco = ImageList1.Images(0)
        ElseIf valor >= 1 And valor < 2 Then
            mImagenIco = ImageList1.Images(1)
        ElseIf valor >= 2 And valor < 3 Then
            mImagenIco = ImageList1.Images(2)
        ElseIf valor >= 3 And valor < 4 Then
            mImagenIco = ImageList1.Images(3)
        ElseIf valor >= 4 And valor < 5 Then
            mImagenIco = ImageList1.Images(4)
        End If

        Return mImagenIco

    End Function

    ''' <summary>
    ''' Only clicks on column 10, the edit icon, open frmFactores for the position id in the
    ''' selected row; the factors grid is rebuilt after the modal dialog closes.
    ''' </summary>
    Private Sub grdFactores_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFactores.CellContentClick
        If e.ColumnIndex = 10 Then
            Dim mIdPuesto As Integer = CInt(grdFactores.SelectedCells(0).Value)
            frmFactores.NumeroPuesto(mIdPuesto)
            frmFactores.ShowDialog()
            Call ConfigurarTablaFactores(mNumEmpresa)
        End If


    End Sub


    Private Sub btAnadirFactores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnadirFactores.Click
        ' Uses the position selected in grdPuestos rather than in grdFactores; with no position
        ' rows nothing happens.
        If grdPuestos.RowCount > 0 Then
            Dim mIdPuesto As Integer = CInt(grdPuestos.SelectedCells(0).Value)
            frmFactores.NumeroPuesto(mIdPuesto)
            frmFactores.ShowDialog()
            Call ConfigurarTablaFactores(mNumEmpresa)
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, without closing the forms in the usual way.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        End
    End Sub


    ''' <summary>
    ''' Shows the selected position: clears the foreground image and tooltip, reloads mPuesto from
    ''' the database by the row's id, redraws the chart from its factors and then resolves the
    ''' photo. A stored path whose file is missing shows the errorFoto resource with the path as
    ''' tooltip and keeps the delete button enabled so the path can be cleared.
    ''' </summary>
    Private Sub grdPuestos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPuestos.SelectionChanged
        'Borramos la imagen anterior
        picFoto.Image = Nothing
        ToolTip1.SetToolTip(Me.picFoto, "")

        ' Runs only with rows and a selected row, which skips the events raised while the grid is
        ' empty.
        If grdPuestos.Rows.Count > 0 And grdPuestos.SelectedRows.Count > 0 Then
            Dim mIdPuesto As Integer = CInt(grdPuestos.SelectedCells(0).Value)
            mPuesto.AsignarDatos(mAccesoDatosPuestos.SeleccionarPuesto(mIdPuesto))
            Call LlenarGraficasPuesto(mPuesto.idPuesto)

            ' A null path from the database and an empty path are both handled as no photo.
            If Not mPuesto.rutaFoto Is DBNull.Value Then

                If Not mPuesto.rutaFoto = "" Then
                    'Comprobamos que exista el archivo
                    If My.Computer.FileSystem.FileExists(mPuesto.rutaFoto) Then
                        'Si la imagen existe
                        picFoto.BackgroundImage = Image.FromFile(mPuesto.rutaFoto)
                        Me.btBorrarFoto.Enabled = True
                    Else
                        'Si la imagen no existe
                        picFoto.Image = My.Resources.errorFoto
                        ToolTip1.SetToolTip(Me.picFoto, mPuesto.rutaFoto)
                        picFoto.BackgroundImage = Nothing
                        Me.btBorrarFoto.Enabled = True
                    End If


                Else
                    'No hay rutaFoto
                    picFoto.BackgroundImage = Nothing
                    Me.btBorrarFoto.Enabled = False
                End If


            Else
                'No hay rutaFoto
                picFoto.BackgroundImage = Nothing
                Me.btBorrarFoto.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the chart with five fixed points for the initial screen; each point's colour is set by
    ''' its position and does not depend on its value.
    ''' </summary>
    Public Sub LlenarGraficas()
        Chart1.Series(0).Points.Clear()

        Dim mFactor1 As Double = 1
        Dim mFactor2 As Double = 2
        Dim mFactor3 As Double = 1
        Dim mFactor4 As Double = 4
        Dim mFactor5 As Double = 3

        ' Points get X values 0 to 4 after Clear, so Points(0) to Points(4) below are exactly the
        ' ones just added.
        Chart1.Series(0).Points.AddXY(0, mFactor1)
        Chart1.Series(0).Points.AddXY(1, mFactor2)
        Chart1.Series(0).Points.AddXY(2, mFactor3)
        Chart1.Series(0).Points.AddXY(3, mFactor4)
        Chart1.Series(0).Points.AddXY(4, mFactor5)

        Chart1.Series(0).Points(0).AxisLabel = "Fac 1"
        Chart1.Series(0).Points(1).AxisLabel = "Fac 2"
        Chart1.Series(0).Points(2).AxisLabel = "Fac 3"
        Chart1.Series(0).Points(3).AxisLabel = "Fac 4"
        Chart1.Series(0).Points(4).AxisLabel = "Fac 5"


        Chart1.Series(0).Points(0).Color = Color.Green
        Chart1.Series(0).Points(1).Color = Color.Yellow
        Chart1.Series(0).Points(2).Color = Color.Green
        Chart1.Series(0).Points(3).Color = Color.Red
        Chart1.Series(0).Points(4).Color = Color.Orange


        Dim mStripLine As New DataVisualization.Charting.StripLine()


        mStripLine.BorderColor = Color.Red

        mStripLine.IntervalOffset = 20

    End Sub

    ''' <summary>
    ''' Redraws the chart for one position: the first two bars come from facAtot and facBtot of its
    ''' factor record, and the other three are fixed numbers. Colours are set by bar position,
    ''' unlike ColorFondoFactor, which picks icons from the value.
    ''' </summary>
    Public Sub LlenarGraficasPuesto(ByVal idPuesto As Integer)
        Dim mFactores1 As New DatosFactores
        Dim mAccesoFactores1 As New AccesoDatosFactores

        ' Only the record from SeleccionarFactorIdPuesto feeds the chart, while
        ' ConfigurarTablaFactores lists every record from SeleccionarFactoresporPuesto.
        mFactores1.AsignarDatos(mAccesoFactores1.SeleccionarFactorIdPuesto(idPuesto))

        Chart1.Series(0).Points.Clear()

        Dim mFactor1 As Double = mFactores1.facAtot
        Dim mFactor2 As Double = mFactores1.facBtot
        Dim mFactor3 As Double = 1
        Dim mFactor4 As Double = 4
        Dim mFactor5 As Double = 3

        Chart1.Series(0).Points.AddXY(0, mFactor1)
        Chart1.Series(0).Points.AddXY(1, mFactor2)
        Chart1.Series(0).Points.AddXY(2, mFactor3)
        Chart1.Series(0).Points.AddXY(3, mFactor4)
        Chart1.Series(0).Points.AddXY(4, mFactor5)

        Chart1.Series(0).Points(0).AxisLabel = "Fac 1"
        Chart1.Series(0).Points(1).AxisLabel = "Fac 2"
        Chart1.Series(0).Points(2).AxisLabel = "Fac 3"
        Chart1.Series(0).Points(3).AxisLabel = "Fac 4"
        Chart1.Series(0).Points(4).AxisLabel = "Fac 5"


        Chart1.Series(0).Points(0).Color = Color.Green
        Chart1.Series(0).Points(1).Color = Color.Yellow
        Chart1.Series(0).Points(2).Color = Color.Green
        Chart1.Series(0).Points(3).Color = Color.Red
        Chart1.Series(0).Points(4).Color = Color.Orange


        Dim mStripLine As New DataVisualization.Charting.StripLine()


        mStripLine.BorderColor = Color.Red

        mStripLine.IntervalOffset = 20

    End Sub

End Class
