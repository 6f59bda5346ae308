' Plays the video assigned to a work position in a DirectShow graph that Capture3 builds on
' Panel1, captures frames from it, and keeps a strip of photo thumbnails for that position.
' EntrarDatosPuestos is expected to run before the form loads, because Load reads the position and
' video path it stores. Load builds the graph through the Play handler, then stops and rewinds it.
' After that, the Play button toggles m_State between Stopped and Playing, the timer copies the
' position onto the scroll bar, and the StopPlay event resets the state when the video ends. A
' snapped frame lands in PicFotoCaptura, and the save and add buttons write it out from there as
' bitmap files and photo records.
Imports DirectShowLib

Public Class frmVideoFoto
    Private mMetodo As String
    Private mRutaVideo As String
    Private mFoto As String
    Private mPuesto As DatosPuestos
    Private mnumMetodo As Integer
    Private Enum State
        Uninit
        Stopped
        Paused
        Playing
    End Enum
    ''' <summary>
    ''' Drives the Play button. Uninit means no graph yet, so the next click builds one.
    ''' </summary>
    Private m_State As State = State.Uninit

    Private m_play As Capture3 = Nothing
    Private m_play3 As Capture3 = Nothing

    Public Delegate Sub AddItemCallBack(ByVal Item As Boolean)
    Public Delegate Sub AddTextCallBack(ByVal Item As String, ByVal bt As Control)

    Private Sub Video2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        AplicarIdioma()
        ' The method number passed here is stored by CargarFotos into mnumMetodo, which
        ' btAnadirFoto later writes into new photo records.
        CargarFotos(mPuesto.idPuesto, mnumMetodo)
        If mRutaVideo <> "" Then


            If My.Computer.FileSystem.FileExists(mRutaVideo) Then

                btnStart.Enabled = True
                btInicio.Enabled = True
                ' From Uninit, this click builds the graph and leaves it Playing. The sleep lets
                ' it run briefly before it is stopped and rewound to 0, so the form ends up
                ' Stopped with the timer off.
                btnStart_Click(Me, Nothing)
                Threading.Thread.Sleep(100)
                ' m_play3 stays Nothing when the graph could not be built. In that case the form
                ' stays uninitialised and the path labels are left as they are.
                If Not m_play3 Is Nothing Then
                    m_play3.StopGraph()



                    btInicio_Click(Me, Nothing)

                    btnStart.Text = "Play"
                    m_State = State.Stopped
                    t.Enabled = False

                    lblPath.Text = mRutaVideo
                    Dim punto As Integer
                    ' Example: "C:\v\clip.mp4" gives ruta "clip.mp4", the last dot at 4, and the
                    ' name "clip". The extension below becomes "mp4".
                    punto = mRutaVideo.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
                    Dim ruta As String = mRutaVideo.Substring(punto)
                    punto = ruta.LastIndexOf(".")
                    Dim nomFich As String = ruta.Substring(0, punto)
                    lblFilename.Text = "Nombre: " + nomFich

                    punto = Nothing
                    ruta = Nothing
                    lblType.Text = "Tipo: video"
                    Dim puntoExt As Integer
                    puntoExt = mRutaVideo.LastIndexOf(".") + 1
                    lblExt.Text = "Extensión: " + mRutaVideo.Substring(puntoExt)
                    puntoExt = Nothing
                End If

            Else
                btnStart.Enabled = False
                btInicio.Enabled = False


                MessageBox.Show("El video asignado a esta tarea no se encuentra", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            btnStart.Enabled = False
            btInicio.Enabled = False


        End If

    End Sub
    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click


        ' mRutaVideo differs from the player's file after btSeleccionar picks another video. The
        ' old graph is dropped so that the block below builds one for the new path.
        If (m_State = State.Stopped) Then
            If mRutaVideo <> m_play3.FileName Then
                m_play3.Dispose()
                m_play3 = Nothing
                m_State = State.Uninit
                btnSnap.Enabled = False
            End If
        End If
        If (m_play3 Is Nothing) Then




            Try
                m_play3 = New Capture3()
                m_play3.BuildGraph(mRutaVideo, Panel1)

                AddHandler m_play3.StopPlay, New Capture3.DxPlayEvent(AddressOf m_play_StopPlay)

                'start state
                m_State = State.Stopped
                lblDuration.Text = "sec(s) " + m_play3.Duracion().ToString()
                ' Duracion and PosicionActual are shown as "sec(s)", so the scroll bar runs in
                ' seconds from 0 to the duration.
                hsPosition.Maximum = m_play3.Duracion

            Catch ex As Exception
                ' BuildGraph reports its own failure and leaves no graph, so Duracion throws. The
                ' half-made player is dropped and the next Play click builds it again.
                m_play3 = Nothing
                m_State = State.Uninit
                MessageBox.Show("No se puede abrir el fichero: " + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

        ' From Stopped, playback starts and the timer begins updating the position. From Playing
        ' or Paused, the graph stops and the timer is switched off.
        If (m_State = State.Stopped) Then


            btnStart.Text = "Pausa"
            m_play3.RunGraph()
            btnSnap.Enabled = True

            btnStart.Image = My.Resources.icoVideoPause_30
            m_State = State.Playing
            t.Enabled = True
        ElseIf ((m_State = State.Playing) Or (m_State = State.Paused)) Then

            Me.m_play3.StopGraph()
            btnStart.Text = "   &Play"
            btnStart.Image = My.Resources.icoVideoPlay_30


            m_State = State.Stopped
            t.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Handler for Capture3.StopPlay. It may run off the UI thread, which is why the button text
    ''' goes through AddTextToList. The timer is left on, but t_Tick does nothing while the state is
    ''' not Playing.
    ''' </summary>
    Private Sub m_play_StopPlay(ByVal sender As Object)
        'nos avisan que se ha acabado el vídeo por lo que paramos
        AddItemToList(False)
        AddTextToList("   &Play", btnStart)
        m_State = State.Stopped
        If Me.m_play IsNot Nothing Then
            Me.m_play.Rewind()
        End If
        Me.m_play3.Rewind()
    End Sub
    Public Sub AddItemToList(ByVal Item As Boolean)
    End Sub
    Public Sub AddTextToList(ByVal Item As String, ByVal bt As Control)
        ' When called from another thread, the method invokes itself on the form's thread with the
        ' same arguments and waits for it, so the control is only changed on its own thread.
        If (bt.InvokeRequired) Then
            Dim d As New AddTextCallBack(AddressOf AddTextToList)
            Me.Invoke(d, New Object() {Item, bt})
        Else
            bt.Text = Item

        End If
    End Sub
    Private Sub btnSnap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSnap.Click

        Try
            ' The frame goes through the clipboard, replacing whatever the user had copied there.
            ' sob is disposed only after the image has been read back into the picture box.
            Dim sob As Bitmap = m_play3.snapImage()
            My.Computer.Clipboard.SetImage(sob)
            PicFotoCaptura.BackgroundImage = My.Computer.Clipboard.GetImage
            sob.Dispose()
            PicFotoCaptura.BackgroundImageLayout = ImageLayout.Stretch


        Finally

        End Try

    End Sub
    Private Sub btCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btCerrar.Click
        ' The graph is released before the form closes.
        If Not (m_play3 Is Nothing) Then
            m_play3.Dispose()
            m_play3 = Nothing
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSeleccionar.Click

        Try
            Dim ofd As New OpenFileDialog
            'dialog box to select a file to play
            ofd.Filter = "All Supported Media (avi, mid, mp3, mp4, mpg, mpeg, wav, wma, wmv)|*.avi;*.mid;*.mp3;*.mp4; *.mpg; *.mpeg;*.wav;*.wma;*.wmv|Video Media (*.avi, *.mpg, *.mpeg, *.wmv)|*.avi;*.mpg;*.mpeg;*.wmv|Otros (*.*)|*.*"
            ofd.AddExtension = True
            ' Choosing a file only updates mRutaVideo and the labels. The graph is rebuilt on the
            ' next Play click from Stopped: while playing, the first click stops and the second
            ' one rebuilds.
            If ofd.ShowDialog() = DialogResult.OK AndAlso System.IO.File.Exists(ofd.FileName) Then

                lblPath.Text = ofd.FileName
                mRutaVideo = ofd.FileName
                btnStart.Enabled = True
                btInicio.Enabled = True
                Dim punto As Integer
                punto = ofd.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
                Dim ruta As String = ofd.FileName.Substring(punto)
                punto = ruta.LastIndexOf(".")
                ' A name without a dot makes Substring(0, -1) throw, which the Catch below
                ' reports; mRutaVideo has already been changed by then.
                Dim nomFich As String = ruta.Substring(0, punto)
                lblFilename.Text = "Nombre: " + nomFich


                punto = Nothing
                ruta = Nothing
                Dim fi As String = ofd.FileName
                lblType.Text = "Tipo: video"
                Dim puntoExt As Integer
                puntoExt = fi.LastIndexOf(".") + 1
                lblExt.Text = "Extensión: " + fi.Substring(puntoExt)
                puntoExt = Nothing
                fi = Nothing


            End If
            ofd.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error Occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return

        End Try

    End Sub
    Private Sub hsPosition_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsPosition.Scroll
        Try
            ' The scroll value in seconds becomes the playback position. With no graph yet,
            ' m_play3 is Nothing and the exception is shown in the message box.
            m_play3.PosicionActual = hsPosition.Value
            lblPosition.Text = "Posición: " + m_play3.PosicionActual.ToString + "sec(s)"
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error Occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub t_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t.Tick

        ' Ir actualizando la posición del control y la etiqueta cada segundo de tiempo.
        Try
            If Not m_play3 Is Nothing Then
                If (m_State = State.Playing) Then

                    ' Setting Value outside the scroll bar's Minimum..Maximum throws. The Catch
                    ' then turns the timer off so the message is not repeated on every tick.
                    hsPosition.Value = m_play3.PosicionActual

                    lblPosition.Text = "Posición: " + m_play3.PosicionActual.ToString + " sec(s)"

                    lblStatus.Text = "Estado: " + m_State.ToString

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error Occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
            t.Enabled = False

        End Try
    End Sub

    Public Sub EntrarDatosPuestos(ByVal metodo As String, ByRef Puesto As DatosPuestos)
        mPuesto = Puesto
        mMetodo = metodo

        ' A database null in the video column becomes "", which Load treats as "no video" and
        ' disables both buttons.
        If Not IsDBNull(Puesto.rutaVideo) Then
            mRutaVideo = Puesto.rutaVideo
        Else
            mRutaVideo = ""
        End If

    End Sub
    ''' <summary>
    ''' Only the "psicoBelvivo" method writes anything. The folder is built from
    ''' variables.rutaDocumentos; with "/datos" and company 7 it becomes
    ''' "/datos/Belvivo/documentos/7/fotos".
    ''' </summary>
    Private Sub btGuardarFoto_Click(sender As System.Object, e As System.EventArgs) Handles btGuardarFoto.Click
        Dim AccesoEmpresa As New DatosEmpresa
        Dim datosEmp As New DatosEmpresaR
        Dim directorioFotos As String
        Dim directorioFotosEmpresa As String = variables.rutaDocumentos & "/Belvivo/"

        ' The literal above ends with "/", so this branch is always the one taken.
        If directorioFotosEmpresa.EndsWith("/") Then
            directorioFotos = directorioFotosEmpresa + "documentos/"
        Else
            directorioFotos = directorioFotosEmpresa + "/documentos/"
        End If
        datosEmp.AsignarDatos(AccesoEmpresa.SeleccionarEmpresa(gIdEmpresa))
        Dim directorioFotosEmp As String = directorioFotos + datosEmp.idEmpresa.ToString
        Dim directorioFotosTareas As String = directorioFotosEmp + "/fotos"

        If My.Computer.FileSystem.DirectoryExists(directorioFotosTareas) Then
        Else
            My.Computer.FileSystem.CreateDirectory(directorioFotosTareas)
        End If

        Try

            Select Case mMetodo
                Case "psicoBelvivo"
                    mPuesto.rutaVideo = mRutaVideo

                    ' This file name uses mPuesto.Puesto, so each position has one saved photo
                    ' that gets overwritten. btAnadirFoto instead numbers its files by idPuesto.
                    If My.Computer.FileSystem.FileExists(directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp") Then
                        ' An existing file is replaced only when the capture is not the very Image
                        ' object Entrada already shows. The old image is disposed before Entrada
                        ' takes the capture as its background.
                        If Not PicFotoCaptura.BackgroundImage.Equals(Entrada.picFoto.BackgroundImage) Then

                            If Not Entrada.picFoto.BackgroundImage Is Nothing Then
                                Entrada.picFoto.BackgroundImage.Dispose()
                            End If
                            Entrada.picFoto.BackgroundImage = PicFotoCaptura.BackgroundImage
                            Entrada.picFoto.Image = Nothing

                            My.Computer.FileSystem.DeleteFile(directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp")
                            PicFotoCaptura.BackgroundImage.Save(directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp")
                            mPuesto.rutaFoto = directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp"
                        End If

                    Else
                        PicFotoCaptura.BackgroundImage.Save(directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp")
                        mPuesto.rutaFoto = directorioFotosTareas & "/psico_Foto_" & mPuesto.Puesto.ToString & "_.bmp"
                    End If
                    ' This runs after either branch, including when the existing file was left
                    ' unchanged.
                    Entrada.GuardarFoto()
            End Select

        Catch ex As Exception
            ' An exception carrying the Spanish-localized "Parameter is not valid." text is
            ' ignored. Any other failure is reported as the document being open.
            If ex.Message = "El parámetro no es válido." Then

            Else
                MessageBox.Show("El documento ya se encuentra abierto", "Documento abierto", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

            End If

        End Try


    End Sub

    Private Sub btInicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInicio.Click

        ' Before the first Play there is no graph, and a new one starts at 0 anyway.
        If m_play3 Is Nothing Then Exit Sub
        m_play3.PosicionActual = 0
        hsPosition.Value = 0

        lblPosition.Text = "Posición: " + m_play3.PosicionActual.ToString + "sec(s)"
    End Sub

    Private Sub AplicarIdioma()
    End Sub
    Private Sub CargarFotos(ByVal idTarea As Integer, ByVal nummetodo As Integer)

        Dim j As Integer
        Dim AccesoFotos As New AccesosFotos
        Dim fotos As New DatosFotos
        Dim dtFotos As New DataTable
        mnumMetodo = nummetodo
        dtFotos = AccesoFotos.SeleccionarFotosTarea(idTarea, nummetodo)
        ' Each row only carries an id; the full record is loaded into the reused fotos object
        ' before its values are copied onto the new thumbnail.
        For j = 0 To dtFotos.Rows.Count - 1
            Dim foto As New PictureBox
            fotos.AsignarDatos(AccesoFotos.SeleccionarFoto(dtFotos.Rows(j).Item("idFotos")))
            foto.Width = 140
            foto.Height = 103
            foto.Name = fotos.idFoto
            ' Rows whose file is missing get no thumbnail. Image.FromFile keeps the file locked
            ' for as long as the image lives.
            If My.Computer.FileSystem.FileExists(fotos.rutaFoto) Then
                foto.BackgroundImage = Image.FromFile(fotos.rutaFoto)
                foto.BackgroundImageLayout = ImageLayout.Stretch
                flPanelFotos.Controls.Add(foto)
                AddHandler foto.Click, AddressOf PictureBox_Click
                AddHandler foto.MouseMove, AddressOf PictureBox_mousOver
            End If

        Next
    End Sub
    Private Sub btAnadirFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnadirFoto.Click
        Dim foto As New PictureBox
        Dim AccesoFotos As New AccesosFotos
        If PicFotoCaptura.BackgroundImage Is Nothing Then
            Return
        End If
        ' Nothing is stored unless the capture box holds an image with a defined pixel format.
        If PicFotoCaptura.BackgroundImage.PixelFormat = Imaging.PixelFormat.Undefined Then
            Return
        End If

        foto.Width = 140
        foto.Height = 103

        ' The name takes the current control count, so "foto3" follows three existing thumbnails,
        ' until the method below names it by its photo id.
        Dim i As Integer = flPanelFotos.Controls.Count()
        foto.Name = "foto" & CStr(i)
        ' The thumbnail holds its own copy, so disposing the capture elsewhere leaves it whole.
        foto.BackgroundImage = New Bitmap(PicFotoCaptura.BackgroundImage)

        foto.BackgroundImageLayout = ImageLayout.Stretch

        ' The thumbnail is shown before the method check, so for methods other than "psicoBelvivo"
        ' it appears on screen but is saved nowhere.
        flPanelFotos.Controls.Add(foto)

        AddHandler foto.Click, AddressOf PictureBox_Click
        AddHandler foto.MouseMove, AddressOf PictureBox_mousOver
        Dim foto2 As DatosFotos
        Dim numfoto As Integer

        Dim datosEmp As New DatosEmpresaR
        Dim AccesoEmpresa As New DatosEmpresa
        Dim directorioFotos As String
        ' With "/datos" and company 7, the folder becomes "/datos/JalneVan/documentos/7/fotos".
        Dim directorioFotosEmpresa As String = variables.rutaDocumentos & "/JalneVan/"

        If directorioFotosEmpresa.EndsWith("/") Then
            directorioFotos = directorioFotosEmpresa + "documentos/"
        Else
            directorioFotos = directorioFotosEmpresa + "/documentos/"
        End If


        datosEmp.AsignarDatos(AccesoEmpresa.SeleccionarEmpresa(gIdEmpresa))
        Dim directorioFotosEmp As String = directorioFotos + datosEmp.idEmpresa.ToString
        Dim directorioFotosTareas As String = directorioFotosEmp + "/fotos"

        If My.Computer.FileSystem.DirectoryExists(directorioFotosTareas) Then
        Else
            My.Computer.FileSystem.CreateDirectory(directorioFotosTareas)
        End If
        Select Case mMetodo
            Case "psicoBelvivo"
                ' The file takes the first number that no photo of the position has.
                Do
                    ' numfoto starts at 0, so numbering begins at 1. Example: with files _1 and _2
                    ' present, the loop stops at 3.
                    numfoto += 1
                Loop While My.Computer.FileSystem.FileExists(directorioFotosTareas & "/psico_Foto_" & mPuesto.idPuesto & "_" & numfoto & ".bmp")
                foto2 = New DatosFotos
                foto2.idTarea = mPuesto.idPuesto
                foto2.numMetodo = mnumMetodo
                foto2.rutaFoto = directorioFotosTareas & "/psico_Foto_" & mPuesto.idPuesto & "_" & numfoto & ".bmp"
                PicFotoCaptura.BackgroundImage.Save(foto2.rutaFoto)
                ' Named by its id, as CargarFotos names the thumbnails it loads.
                foto.Name = AccesoFotos.AnadirFotoYultimoRegistro(foto2)
        End Select

    End Sub
    ''' <summary>
    ''' This handles both clicks on the panel itself and clicks on thumbnails attached by
    ''' AddHandler. The type check lets only thumbnail clicks through.
    ''' </summary>
    Private Sub PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles flPanelFotos.Click
        Dim foto As PictureBox
        If sender.GetType Is GetType(PictureBox) Then
            foto = CType(sender, PictureBox)
            frmFotoAmpliada.verFoto(foto)
            frmFotoAmpliada.ShowDialog()
            ' An OK result from the enlarged view removes the thumbnail from the panel.
            If frmFotoAmpliada.DialogResult = Windows.Forms.DialogResult.OK Then
                flPanelFotos.Controls.Remove(foto)
            End If
        End If

    End Sub
    Private Sub PictureBox_mousOver(ByVal sender As Object, ByVal e As EventArgs) Handles flPanelFotos.MouseHover
        ' Cursor.Current only lasts until Windows sets the cursor again, so this runs on every
        ' mouse move over a thumbnail and on hover over the panel.
        Cursor.Current = Cursors.Hand

    End Sub

End Class
