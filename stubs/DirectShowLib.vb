' Stand-in for DirectShowLib, the .NET face of DirectShow, Windows' COM media graph, which cannot
' be had here. It holds only what Capture3 uses and hands the media work on to Debian's ffmpeg:
' ffprobe reads a video's length and frame size, ffmpeg reads the frame at the current position.
' The graph's clock runs between Run and Stop, and reports Complete when it reaches the video's
' length; nothing is drawn on screen.
Namespace Global.DirectShowLib

    Public Interface IBaseFilter
    End Interface

    Public Interface ISampleGrabber
    End Interface

    Public Interface IFilterGraph2
        Function AddFilter(ByVal pFilter As IBaseFilter, ByVal pName As String) As Integer
        Function RenderFile(ByVal lpcwstrFile As String, ByVal lpcwstrPlayList As String) As Integer
    End Interface

    Public Interface IMediaControl
        Function Run() As Integer
        Function [Stop]() As Integer
    End Interface

    Public Interface IMediaPosition
        Function get_Duration(ByRef pLength As Double) As Integer
        Function put_CurrentPosition(ByVal llTime As Double) As Integer
        Function get_CurrentPosition(ByRef pllTime As Double) As Integer
    End Interface

    Public Interface IMediaEvent
        Function GetEvent(ByRef lEventCode As EventCode, ByRef lParam1 As IntPtr, ByRef lParam2 As IntPtr, ByVal msTimeout As Integer) As Integer
        Function FreeEventParams(ByVal lEvCode As EventCode, ByVal lParam1 As IntPtr, ByVal lParam2 As IntPtr) As Integer
    End Interface

    Public Enum EventCode
        Complete = 1
    End Enum

    Public Interface IVMRFilterConfig9
        Function SetNumberOfStreams(ByVal dwMaxStreams As Integer) As Integer
        Function SetRenderingMode(ByVal Mode As VMR9Mode) As Integer
    End Interface

    Public Interface IVMRWindowlessControl9
        Function SetVideoClippingWindow(ByVal hwnd As IntPtr) As Integer
        Function SetAspectRatioMode(ByVal AspectRatioMode As VMR9AspectRatioMode) As Integer
        Function SetVideoPosition(ByVal lpSRCRect As DsRect, ByVal lpDSTRect As DsRect) As Integer
        Function RepaintVideo(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer
        Function DisplayModeChanged() As Integer
        Function GetCurrentImage(ByRef lpDib As IntPtr) As Integer
    End Interface

    Public Enum VMR9Mode
        Windowless = 2
    End Enum

    Public Enum VMR9AspectRatioMode
        LetterBox = 1
    End Enum

    Public Class DsRect
        Public Left, Top, Right, Bottom As Integer

        Public Shared Function FromRectangle(ByVal r As Rectangle) As DsRect
            Return New DsRect With {.Left = r.Left, .Top = r.Top, .Right = r.Right, .Bottom = r.Bottom}
        End Function
    End Class

    ''' <summary>The 40-byte header that opens a packed DIB.</summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
    Public Class BitmapInfoHeader
        Public Size As Integer
        Public Width As Integer
        Public Height As Integer
        Public Planes As Short
        Public BitCount As Short
        Public Compression As Integer
        Public ImageSize As Integer
        Public XPelsPerMeter As Integer
        Public YPelsPerMeter As Integer
        Public ClrUsed As Integer
        Public ClrImportant As Integer
    End Class

    Public Class DsError
        Public Shared Sub ThrowExceptionForHR(ByVal hr As Integer)
            If hr < 0 Then Runtime.InteropServices.Marshal.ThrowExceptionForHR(hr)
        End Sub
    End Class

    Public Class FilterGraph
        Implements IFilterGraph2, IMediaControl, IMediaPosition, IMediaEvent

        Friend Const S_OK As Integer = 0
        Friend Const E_ABORT As Integer = &H80004004
        Friend Const E_FAIL As Integer = &H80004005
        Friend Const VFW_E_UNSUPPORTED_STREAM As Integer = &H80040265

        Private mRenderizador As VideoMixingRenderer9
        Private ReadOnly mReloj As New Stopwatch
        Private mInicio As Double
        Private mDuracion As Double
        Private mFinAvisado As Boolean
        Friend Archivo As String
        Friend Ancho, Alto As Integer

        ''' <summary>
        ''' Only the filter itself is kept, and only if it is a VideoMixingRenderer9, replacing any
        ''' earlier one; the name is ignored, whereas the real graph holds every filter added to it
        ''' under its name.
        ''' </summary>
        Public Function AddFilter(ByVal pFilter As IBaseFilter, ByVal pName As String) As Integer Implements IFilterGraph2.AddFilter
            mRenderizador = TryCast(pFilter, VideoMixingRenderer9)
            Return S_OK
        End Function

        ''' <summary>Reads the file's first video stream with ffprobe; a file without one fails.</summary>
        Public Function RenderFile(ByVal lpcwstrFile As String, ByVal lpcwstrPlayList As String) As Integer Implements IFilterGraph2.RenderFile
            Dim valores As New Dictionary(Of String, String)
            ' Unlike DirectShow, no filters are connected here: the file is only probed, and its
            ' frames are decoded later, one at a time, by GetCurrentImage.
            Dim salida As String = Ejecutar("ffprobe", "-v error -select_streams v:0 -show_entries stream=width,height:format=duration -of default=noprint_wrappers=1 " & Comillas(lpcwstrFile), Nothing)
            For Each linea As String In salida.Split(ControlChars.Lf)
                Dim partes As String() = linea.Trim().Split("="c)
                If partes.Length = 2 Then valores(partes(0)) = partes(1)
            Next
            If Not valores.ContainsKey("width") Then Return VFW_E_UNSUPPORTED_STREAM

            Archivo = lpcwstrFile
            Ancho = Integer.Parse(valores("width"))
            Alto = Integer.Parse(valores("height"))
            Double.TryParse(If(valores.ContainsKey("duration"), valores("duration"), ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, mDuracion)
            If mRenderizador IsNot Nothing Then mRenderizador.Grafo = Me
            Return S_OK
        End Function

        Public Function Run() As Integer Implements IMediaControl.Run
            mFinAvisado = False
            mReloj.Start()
            Return S_OK
        End Function

        Public Function [Stop]() As Integer Implements IMediaControl.Stop
            mReloj.Stop()
            Return S_OK
        End Function

        Public Function get_Duration(ByRef pLength As Double) As Integer Implements IMediaPosition.get_Duration
            pLength = mDuracion
            Return S_OK
        End Function

        Public Function put_CurrentPosition(ByVal llTime As Double) As Integer Implements IMediaPosition.put_CurrentPosition
            mInicio = llTime
            mFinAvisado = False
            If mReloj.IsRunning Then mReloj.Restart() Else mReloj.Reset()
            Return S_OK
        End Function

        Public Function get_CurrentPosition(ByRef pllTime As Double) As Integer Implements IMediaPosition.get_CurrentPosition
            pllTime = Math.Min(mInicio + mReloj.Elapsed.TotalSeconds, mDuracion)
            Return S_OK
        End Function

        ''' <summary>
        ''' Reports Complete once each time the running clock reaches the video's length; otherwise
        ''' waits up to msTimeout milliseconds and answers E_ABORT.
        ''' </summary>
        Public Function GetEvent(ByRef lEventCode As EventCode, ByRef lParam1 As IntPtr, ByRef lParam2 As IntPtr, ByVal msTimeout As Integer) As Integer Implements IMediaEvent.GetEvent
            Dim espera As Stopwatch = Stopwatch.StartNew()
            Do
                Dim posicion As Double
                get_CurrentPosition(posicion)
                ' Complete is the only event this stub ever raises; the real graph also queues
                ' other events, such as changes of state or clock.
                If mReloj.IsRunning AndAlso posicion >= mDuracion AndAlso Not mFinAvisado Then
                    mFinAvisado = True
                    lEventCode = EventCode.Complete
                    lParam1 = IntPtr.Zero
                    lParam2 = IntPtr.Zero
                    Return S_OK
                End If
                If espera.ElapsedMilliseconds >= msTimeout Then Return E_ABORT
                Threading.Thread.Sleep(10)
            Loop
        End Function

        ''' <summary>
        ''' Nothing is freed here, as GetEvent only ever hands back zero parameters; the real call
        ''' releases what an event's parameters hold.
        ''' </summary>
        Public Function FreeEventParams(ByVal lEvCode As EventCode, ByVal lParam1 As IntPtr, ByVal lParam2 As IntPtr) As Integer Implements IMediaEvent.FreeEventParams
            Return S_OK
        End Function

        Friend Shared Function Comillas(ByVal texto As String) As String
            Return """" & texto.Replace("""", "\""") & """"
        End Function

        ''' <summary>Runs a program and returns what it wrote, as text, or as bytes into datos.</summary>
        Friend Shared Function Ejecutar(ByVal programa As String, ByVal argumentos As String, ByVal datos As IO.Stream) As String
            Dim inicio As New ProcessStartInfo(programa, argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using proceso As Process = Process.Start(inicio)
                Dim texto As String = ""
                If datos Is Nothing Then texto = proceso.StandardOutput.ReadToEnd() Else proceso.StandardOutput.BaseStream.CopyTo(datos)
                proceso.WaitForExit()
                Return texto
            End Using
        End Function
    End Class

    Public Class VideoMixingRenderer9
        Implements IBaseFilter, IVMRFilterConfig9, IVMRWindowlessControl9

        Friend Grafo As FilterGraph

        Public Function SetNumberOfStreams(ByVal dwMaxStreams As Integer) As Integer Implements IVMRFilterConfig9.SetNumberOfStreams
            Return FilterGraph.S_OK
        End Function

        Public Function SetRenderingMode(ByVal Mode As VMR9Mode) As Integer Implements IVMRFilterConfig9.SetRenderingMode
            Return FilterGraph.S_OK
        End Function

        ''' <summary>
        ''' These renderer calls do nothing but return S_OK: the real windowless VMR-9 draws the
        ''' video into the given window, letterboxed at the given position.
        ''' </summary>
        Public Function SetVideoClippingWindow(ByVal hwnd As IntPtr) As Integer Implements IVMRWindowlessControl9.SetVideoClippingWindow
            Return FilterGraph.S_OK
        End Function

        Public Function SetAspectRatioMode(ByVal AspectRatioMode As VMR9AspectRatioMode) As Integer Implements IVMRWindowlessControl9.SetAspectRatioMode
            Return FilterGraph.S_OK
        End Function

        Public Function SetVideoPosition(ByVal lpSRCRect As DsRect, ByVal lpDSTRect As DsRect) As Integer Implements IVMRWindowlessControl9.SetVideoPosition
            Return FilterGraph.S_OK
        End Function

        Public Function RepaintVideo(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer Implements IVMRWindowlessControl9.RepaintVideo
            Return FilterGraph.S_OK
        End Function

        Public Function DisplayModeChanged() As Integer Implements IVMRWindowlessControl9.DisplayModeChanged
            Return FilterGraph.S_OK
        End Function

        ''' <summary>
        ''' Decodes the second before the current position, flipped so that its rows run bottom-up
        ''' as 32-bit pixels, and keeps the last frame: at the end of the video that is its last
        ''' frame. The header and the frame go into memory from AllocCoTaskMem.
        ''' </summary>
        Public Function GetCurrentImage(ByRef lpDib As IntPtr) As Integer Implements IVMRWindowlessControl9.GetCurrentImage
            If Grafo Is Nothing Then Return FilterGraph.E_FAIL
            Dim posicion As Double
            Grafo.get_CurrentPosition(posicion)
            Dim desde As Double = Math.Max(0, posicion - 1)
            Dim tamano As Integer = Grafo.Ancho * Grafo.Alto * 4
            Dim fotogramas As New IO.MemoryStream
            FilterGraph.Ejecutar("ffmpeg", String.Format(Globalization.CultureInfo.InvariantCulture,
                "-v error -ss {0:0.###} -i {1} -t {2:0.###} -vf vflip -f rawvideo -pix_fmt bgra -", desde, FilterGraph.Comillas(Grafo.Archivo), posicion - desde + 0.001), fotogramas)
            If fotogramas.Length < tamano Then Return FilterGraph.E_FAIL

            Dim cabecera As New BitmapInfoHeader With {.Size = 40, .Width = Grafo.Ancho, .Height = Grafo.Alto, .Planes = 1, .BitCount = 32, .ImageSize = tamano}
            lpDib = Runtime.InteropServices.Marshal.AllocCoTaskMem(40 + tamano)
            Runtime.InteropServices.Marshal.StructureToPtr(cabecera, lpDib, False)
            Runtime.InteropServices.Marshal.Copy(fotogramas.GetBuffer(), CInt(fotogramas.Length \ tamano - 1) * tamano, lpDib + 40, tamano)
            Return FilterGraph.S_OK
        End Function
    End Class

End Namespace
