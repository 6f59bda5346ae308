''' <summary>
''' Base of the tests. Each test starts from an empty copy of the seed database in a folder of its
''' own, which ALLUSERSPROFILE and HOME name, and answers the windows that the program opens
''' modally. An exception that reaches a window's message loop fails the test.
''' </summary>
Public MustInherit Class Prueba
    Implements IDisposable

    Protected ReadOnly Carpeta As String
    Protected ReadOnly Mensajes As New List(Of String)
    Private ReadOnly mErrores As New List(Of Exception)
    Private ReadOnly mRespuestas As New Queue(Of Action(Of Form))
    Private mContestada As Form
    Private WithEvents mReloj As New Windows.Forms.Timer With {.Interval = 50}

    Protected Sub New()
        Carpeta = Path.Combine(Path.GetTempPath(), "AlroVik.Tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", Carpeta)
        Environment.SetEnvironmentVariable("HOME", Carpeta)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        AlroVik.My.MySettings.Default.Reload()
        AddHandler Application.ThreadException, AddressOf AnotarError
    End Sub

    ''' <summary>Shows the main window through its default instance, as the program does.</summary>
    Protected Function AbrirEntrada() As Entrada
        Dim ventana As Entrada = AlroVik.My.MyProject.Forms.Entrada
        ventana.Show()
        Application.DoEvents()
        Return ventana
    End Function

    Protected Function CrearEmpresa(ByVal nombre As String) As Integer
        Dim datos As New DatosEmpresa
        datos.AnadirEmpresa(New DatosEmpresaR With {.nomEmpresa = nombre, .Observaciones = ""})
        Return CInt(datos.ObtenerDatos().Select("", "idEmpresa DESC")(0)("idEmpresa"))
    End Function

    Protected Function CrearPuesto(ByVal idEmpresa As Integer, ByVal nombre As String, Optional ByVal rutaFoto As String = "", Optional ByVal rutaVideo As String = "") As Integer
        Dim datos As New AccesoDatosPuestos
        datos.AnadirPuesto(New DatosPuestos With {.idEmpresa = idEmpresa, .Puesto = nombre, .trabajadores = 1, .rutaFoto = rutaFoto, .rutaVideo = rutaVideo})
        Return datos.ObtenerUltimoPuesto()
    End Function

    Protected Function LeerPuesto(ByVal idPuesto As Integer) As DatosPuestos
        Dim puesto As New DatosPuestos
        puesto.AsignarDatos(New AccesoDatosPuestos().SeleccionarPuesto(idPuesto))
        Return puesto
    End Function

    ''' <summary>Runs accion on the next window that opens modally.</summary>
    Protected Sub Responder(ByVal accion As Action(Of Form))
        If mRespuestas.Count = 0 Then mContestada = Nothing
        mRespuestas.Enqueue(accion)
        mReloj.Start()
    End Sub

    ''' <summary>Answers the next message box with resultado and keeps its text in Mensajes.</summary>
    Protected Sub Contestar(ByVal resultado As DialogResult)
        Responder(Sub(caja)
                      Mensajes.Add(CStr(caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja)))
                      caja.DialogResult = resultado
                  End Sub)
    End Sub

    ''' <summary>Chooses archivo in the next file dialog.</summary>
    Protected Sub ElegirArchivo(ByVal archivo As String)
        Responder(Sub(dialogo)
                      dialogo.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = archivo
                      dialogo.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Lets the windows work until condicion holds, for ten seconds at most.</summary>
    Protected Shared Function Esperar(ByVal condicion As Func(Of Boolean)) As Boolean
        Dim reloj As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condicion() Then Return True
            Thread.Sleep(20)
        Loop While reloj.ElapsedMilliseconds < 10000
        Return False
    End Function

    Private Sub mReloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mReloj.Tick
        Dim ventana As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If ventana Is Nothing OrElse ventana Is mContestada Then Return
        mContestada = ventana
        Dim accion As Action(Of Form) = mRespuestas.Dequeue()
        If mRespuestas.Count = 0 Then mReloj.Stop()
        ventana.BeginInvoke(accion, ventana)
    End Sub

    Private Sub AnotarError(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        mErrores.Add(e.Exception)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mReloj.Dispose()
        RemoveHandler Application.ThreadException, AddressOf AnotarError
        For Each video As frmVideoFoto In Application.OpenForms.OfType(Of frmVideoFoto)().ToList()
            video.btCerrar.PerformClick()
        Next
        For Each ventana As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ventana.Dispose()
        Next
        Assert.Empty(mErrores)
    End Sub
End Class
