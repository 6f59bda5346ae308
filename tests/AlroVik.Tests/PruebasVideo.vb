''' <summary>
''' Drives the video window with real clips made by ffmpeg. Each clip's colours show which second a
''' captured frame came from. Helpers build a selected company with one position per video path,
''' open the window from the main window, move the scrollbar and find buttons by name. The tests
''' check labels, playback and its timing, rewinding at the end, captures saved as the position
''' photo or as strip photos, the enlarged photo, and errors on files that hold no video. Protected
''' handlers and private fields are reached by reflection, and message boxes and file choices are
''' answered in advance.
''' </summary>
Public Class PruebasVideo
    Inherits Prueba

    ''' <summary>
    ''' Set by AbrirEntradaConPuestos; mIdPuesto keeps the position created last.
    ''' </summary>
    Private mEmpresa As Integer
    Private mIdPuesto As Integer

    ''' <summary>Makes with ffmpeg a 160x120 video, red for its first second and blue after it, whose upper half is green.</summary>
    Private Function CrearVideo(ByVal nombre As String, ByVal segundos As Integer) As String
        Dim ruta As String = Path.Combine(Carpeta, nombre)
        ' The red input lasts 1 s and the blue one segundos − 1, so segundos = 3 gives 1 s red
        ' plus 2 s blue at 10 frames a second. The lime box fills rows 0 to 59, so y 20 reads
        ' green and y 100 reads red or blue.
        Dim argumentos As String = "-v error -f lavfi -i color=c=red:s=160x120:d=1:r=10 -f lavfi -i color=c=blue:s=160x120:d=" & (segundos - 1) &
            ":r=10 -filter_complex ""[0][1]concat=n=2,drawbox=x=0:y=0:w=160:h=60:color=lime:t=fill"" -pix_fmt yuv420p """ & ruta & """"
        Using ffmpeg As Process = Process.Start(New ProcessStartInfo("ffmpeg", argumentos) With {.UseShellExecute = False})
            ' Waiting for ffmpeg to exit means the file is fully written before a test opens it.
            ffmpeg.WaitForExit()
        End Using
        Return ruta
    End Function

    ''' <summary>Shows the main window with a new position for each of these videos.</summary>
    Private Function AbrirEntradaConPuestos(ByVal ParamArray rutasVideo As String()) As Entrada
        mEmpresa = CrearEmpresa("Taller")
        Call New DatosEmpresa().MarcarEmpresaSeleccionada(mEmpresa)
        For Each ruta As String In rutasVideo
            mIdPuesto = CrearPuesto(mEmpresa, "Soldador", "", ruta)
        Next
        Return AbrirEntrada()
    End Function

    ''' <summary>Opens the video window from the main window for a new position with this video.</summary>
    Private Function AbrirVideo(ByVal rutaVideo As String) As frmVideoFoto
        AbrirEntradaConPuestos(rutaVideo).btVideo.PerformClick()
        ' Returns the project's default frmVideoFoto instance, the window the tests then drive.
        Return AlroVik.My.MyProject.Forms.frmVideoFoto
    End Function

    Private Shared Sub Mover(ByVal video As frmVideoFoto, ByVal segundo As Integer)
        ' Setting Value does not raise Scroll, so the protected OnScroll is invoked by reflection
        ' with ThumbPosition, as a drag of the thumb would.
        video.hsPosition.Value = segundo
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(video.hsPosition, {New ScrollEventArgs(ScrollEventType.ThumbPosition, segundo)})
    End Sub

    Private Shared Function Boton(ByVal video As frmVideoFoto, ByVal nombre As String) As Button
        ' Searches child controls at every depth; Single fails unless exactly one control has that
        ' name.
        Return video.Controls.Find(nombre, True).Single()
    End Function

    Private Shared Function Capturar(ByVal video As frmVideoFoto) As Bitmap
        Boton(video, "btnSnap").PerformClick()
        Return video.PicFotoCaptura.BackgroundImage
    End Function

    <Fact>
    Public Sub LaVentanaAbreElVideoDelPuestoParado()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 2))

        Assert.Equal("Nombre: clip", video.lblFilename.Text)
        Assert.Equal("Extensión: mp4", video.lblExt.Text)
        ' For a 2-second clip the scrollbar runs from 0 to 2, one step per second.
        Assert.Equal("sec(s) 2", video.lblDuration.Text)
        Assert.Equal(2, video.hsPosition.Maximum)
        Assert.Equal(0, video.hsPosition.Value)
        Assert.Equal("Play", Boton(video, "btnStart").Text)
        Assert.True(Boton(video, "btnStart").Enabled)
    End Sub

    <Fact>
    Public Sub SinVideoOConElVideoPerdidoNoSePuedeReproducir()
        ' Row 0 points to a file that does not exist; row 1 has no video path.
        Dim entrada As Entrada = AbrirEntradaConPuestos(Path.Combine(Carpeta, "perdido.mp4"), "")
        For Each fila As Integer In {1, 0}
            entrada.grdPuestos.CurrentCell = entrada.grdPuestos.Item(1, fila)
            ' OK is queued only for the missing file. The final Single check proves the empty path
            ' raises no message.
            If fila = 0 Then Contestar(DialogResult.OK)
            entrada.btVideo.PerformClick()
            Assert.False(Boton(AlroVik.My.MyProject.Forms.frmVideoFoto, "btnStart").Enabled)
            AlroVik.My.MyProject.Forms.frmVideoFoto.btCerrar.PerformClick()
        Next
        Assert.Equal("El video asignado a esta tarea no se encuentra", Mensajes.Single())
    End Sub

    <Fact>
    Public Sub ElVideoSeReproducePausaRebobinaBuscaYCambia()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 2))

        Boton(video, "btnStart").PerformClick()
        Assert.Equal("Pausa", Boton(video, "btnStart").Text)
        ' Playback must reach second 1 on its own.
        Assert.True(Esperar(Function() video.hsPosition.Value = 1))
        Assert.StartsWith("Posición: 1", video.lblPosition.Text)
        Boton(video, "btnStart").PerformClick()
        ' After pausing, the button text changes to "   &Play", with its access key.
        Assert.Equal("   &Play", Boton(video, "btnStart").Text)

        video.btInicio.PerformClick()
        Assert.Equal(0, video.hsPosition.Value)
        Assert.Equal("Posición: 0sec(s)", video.lblPosition.Text)
        Mover(video, 1)
        Assert.Equal("Posición: 1sec(s)", video.lblPosition.Text)

        ElegirArchivo(CrearVideo("otro.mp4", 3))
        video.btSeleccionar.PerformClick()
        Assert.Equal("Nombre: otro", video.lblFilename.Text)
        Boton(video, "btnStart").PerformClick()
        ' The duration of the new 3-second clip is checked after playback starts.
        Assert.Equal("sec(s) 3", video.lblDuration.Text)
        Assert.Equal("Pausa", Boton(video, "btnStart").Text)
    End Sub

    <Fact>
    Public Sub AlAcabarElVideoSeParaSeRebobinaYSePuedeVolverAVer()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 2))
        Dim play As Button = Boton(video, "btnStart")

        For vez As Integer = 1 To 2
            Dim reloj As Stopwatch = Stopwatch.StartNew()
            play.PerformClick()
            Assert.Equal("Pausa", play.Text)
            ' Waits until playback ends, when the button shows its paused text again.
            Assert.True(Esperar(Function() play.Text = "   &Play"))
            ' The 1900 to 4000 ms range brackets the clip's 2 s.
            Assert.InRange(reloj.ElapsedMilliseconds, 1900, 4000)
            Assert.InRange(video.hsPosition.Value, 1, 2)
            ' A red lower half means the video was rewound to its first second; the second pass
            ' shows it can be played again.
            Dim abajo As Color = Capturar(video).GetPixel(80, 100)
            Assert.True(abajo.R > 200 AndAlso abajo.B < 50, abajo.ToString())
        Next

        play.PerformClick()
        ' m_play3 and its eventThread are private, so they are read by reflection while playback
        ' runs and before closing.
        Dim captura As Capture3 = GetType(frmVideoFoto).GetField("m_play3", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(video)
        Dim hilo As Thread = GetType(Capture3).GetField("eventThread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(captura)
        video.btCerrar.PerformClick()
        ' Closing during playback must end that thread.
        Assert.False(hilo.IsAlive)
    End Sub

    <Fact>
    Public Sub LaCapturaEsElFotogramaDeLaPosicionActual()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 3))

        Dim inicio As Bitmap = Capturar(video)
        ' The capture keeps the clip's 160x120 size.
        Assert.Equal(New Size(160, 120), inicio.Size)
        Dim arriba As Color = inicio.GetPixel(80, 20), abajo As Color = inicio.GetPixel(80, 100)
        Assert.True(arriba.G > 200 AndAlso arriba.R < 50, arriba.ToString())
        Assert.True(abajo.R > 200 AndAlso abajo.B < 50, abajo.ToString())

        ' At second 2 the lower half is blue, so the capture follows the current position.
        Mover(video, 2)
        abajo = Capturar(video).GetPixel(80, 100)
        Assert.True(abajo.B > 200 AndAlso abajo.R < 50, abajo.ToString())
    End Sub

    <Fact>
    Public Sub LaCapturaSeGuardaComoFotoDelPuesto()
        Dim clip As String = CrearVideo("clip.mp4", 3)
        Dim video As frmVideoFoto = AbrirVideo(clip)
        ' The expected file lies under Belvivo/documentos/<company id>/fotos and is named after
        ' the position "Soldador".
        Dim foto As String = Path.Combine(Carpeta, "Belvivo/documentos/" & mEmpresa & "/fotos/psico_Foto_Soldador_.bmp")

        Capturar(video)
        video.btGuardarFoto.PerformClick()
        Assert.True(File.Exists(foto))
        Assert.Equal(foto, LeerPuesto(mIdPuesto).rutaFoto)
        ' Saving the photo must keep the position's video path.
        Assert.Equal(clip, LeerPuesto(mIdPuesto).rutaVideo)

        Mover(video, 2)
        Dim segunda As Bitmap = Capturar(video)
        video.btAnadirFoto.PerformClick()
        video.btGuardarFoto.PerformClick()
        ' The main window shows the very Bitmap that was captured, not a copy.
        Assert.Same(segunda, AlroVik.My.MyProject.Forms.Entrada.picFoto.BackgroundImage)
        ' Saved to the same path, the file now holds the blue frame from second 2. Using releases
        ' the file before it is saved again.
        Using guardada As New Bitmap(foto)
            Assert.True(guardada.GetPixel(80, 100).B > 200)
        End Using
        Capturar(video)
        video.btGuardarFoto.PerformClick()
        ' The first strip thumbnail is the photo added at second 2.
        Dim miniatura As Bitmap = DirectCast(video.flPanelFotos.Controls(0), PictureBox).BackgroundImage
        Assert.True(miniatura.GetPixel(80, 100).B > 200)
    End Sub

    <Fact>
    Public Sub LasCapturasDeLaTiraSeGuardanSeAmplianYSeBorran()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 2))
        Dim carpetaFotos As String = Path.Combine(Carpeta, "JalneVan/documentos/" & mEmpresa & "/fotos")
        Capturar(video)
        video.btAnadirFoto.PerformClick()
        video.btAnadirFoto.PerformClick()

        Dim fotos As DataTable = New AccesosFotos().SeleccionarFotosTarea(mIdPuesto, 0)
        ' Strip controls are named with the idFotos of the stored rows, in the same order.
        Assert.Equal(fotos.Rows.Cast(Of DataRow)().Select(Function(f) CStr(f("idFotos"))), video.flPanelFotos.Controls.Cast(Of Control)().Select(Function(c) c.Name))
        ' Each added capture is saved as psico_Foto_<position id>_<n>.bmp, numbered from 1.
        Assert.Equal({"psico_Foto_" & mIdPuesto & "_1.bmp", "psico_Foto_" & mIdPuesto & "_2.bmp"}, Directory.GetFiles(carpetaFotos).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))

        video.btCerrar.PerformClick()
        ' Reopening must rebuild the strip from the stored photos.
        AlroVik.My.MyProject.Forms.Entrada.btVideo.PerformClick()
        video = AlroVik.My.MyProject.Forms.frmVideoFoto
        Assert.Equal(2, video.flPanelFotos.Controls.Count)

        Dim angulo As String = Nothing, centro As Color
        Responder(Sub(f)
                      Dim ampliada As frmFotoAmpliada = f
                      Dim raton As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                      ' A left press at (0, 0) then a move to (101, 101): equal offsets give a
                      ' 45-degree line, whose angle the delete button shows as its text.
                      raton.Invoke(ampliada.picFoto, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                      GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ampliada.picFoto, {New MouseEventArgs(MouseButtons.Left, 0, 101, 101, 0)})
                      angulo = ampliada.btBorrarFoto.Text
                      ' The enlarged photo comes from the first-second capture, so this pixel must
                      ' be red.
                      centro = DirectCast(ampliada.picFoto.BackgroundImage, Bitmap).GetPixel(110, 110)
                      ampliada.btBorrarFoto.PerformClick()
                  End Sub)
        Contestar(DialogResult.Yes)
        Dim primera As Control = video.flPanelFotos.Controls(0)
        ' The path is read before the click because the delete removes that row.
        Dim rutaPrimera As String = New AccesosFotos().SeleccionarFotosTarea(mIdPuesto, 0).Rows(0)("rutaFoto")
        ' PictureBox has no PerformClick, so the protected OnClick is invoked by reflection. This
        ' opens the enlarged photo and runs the queued handler.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(primera, {EventArgs.Empty})

        Assert.Equal("45", angulo)
        Assert.True(centro.R > 200 AndAlso centro.B < 50, centro.ToString())
        Assert.Equal("¿Quiere borrar la foto?", Mensajes.Single())
        Assert.Equal(1, video.flPanelFotos.Controls.Count)
        Assert.False(File.Exists(rutaPrimera))
        Assert.Equal(1, New AccesosFotos().SeleccionarFotosTarea(mIdPuesto, 0).Rows.Count)
    End Sub

    <Fact>
    Public Sub LaFotoAmpliadaSinFotoNoFallaAlMoverNiAlBorrar()
        Dim ampliada As New frmFotoAmpliada
        ampliada.Show()
        ' With no photo loaded, a mouse move and a confirmed delete must not throw; only the
        ' question appears.
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ampliada.picFoto, {New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0)})
        Contestar(DialogResult.Yes)
        ampliada.btBorrarFoto.PerformClick()
        Assert.Equal("¿Quiere borrar la foto?", Mensajes.Single())
    End Sub

    <Fact>
    Public Sub UnVideoQueNoAbreSeRebobinaYSeReintenta()
        Dim texto As String = Path.Combine(Carpeta, "notas.mp4")
        File.WriteAllText(texto, "sin video")
        ' Two OK answers are queued for the messages raised before playback is tried.
        Contestar(DialogResult.OK)
        Contestar(DialogResult.OK)
        Dim video As frmVideoFoto = AbrirVideo(texto)
        video.btInicio.PerformClick()
        Assert.Equal(0, video.hsPosition.Value)

        Contestar(DialogResult.OK)
        Contestar(DialogResult.OK)
        Boton(video, "btnStart").PerformClick()
        ' Trying to play adds two more messages; the third is the graph-building error, and Snap
        ' stays disabled.
        Assert.Equal(4, Mensajes.Count)
        Assert.StartsWith("An error occured during the graph building", Mensajes(2))
        Assert.False(Boton(video, "btnSnap").Enabled)
    End Sub

    <Fact>
    Public Sub LaVentanaSeCierraTambienTrasElegirOtroVideo()
        Dim video As frmVideoFoto = AbrirVideo(CrearVideo("clip.mp4", 2))
        ElegirArchivo(CrearVideo("otro.mp4", 2))
        video.btSeleccionar.PerformClick()
        video.btCerrar.PerformClick()
        ' After switching to another video, closing must still dispose the window.
        Assert.True(video.IsDisposed)
    End Sub

    <Fact>
    Public Sub UnArchivoSinVideoNoFormaElGrafo()
        Dim texto As String = Path.Combine(Carpeta, "notas.mp4")
        File.WriteAllText(texto, "sin video")
        ' Capture3 is built on its own, with a throw-away Panel as its video window.
        Dim captura As New Capture3
        Contestar(DialogResult.OK)
        Using panel As New Panel
            captura.BuildGraph(texto, panel)
        End Using

        Assert.StartsWith("An error occured during the graph building", Mensajes.Single())
        ' With no graph built, snapImage returns Nothing.
        Assert.Null(captura.snapImage())
    End Sub
End Class
