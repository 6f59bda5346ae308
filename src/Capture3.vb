Imports DirectShowLib
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


''' <summary>
''' Plays a video file through a DirectShow graph into a VMR-9 renderer in windowless mode, drawn
''' inside a host control, and can grab the current frame as a Bitmap. Dispose stops the graph and
''' releases the COM objects.
''' </summary>
Public Class Capture3
	Implements IDisposable
    Private graphBuilder As IFilterGraph2 = Nothing
	Private mediaControl As IMediaControl = Nothing
	Private mediaEvent As IMediaEvent = Nothing
	Private eventThread As Threading.Thread = Nothing
	Private vmr9 As IBaseFilter = Nothing
	Private windowlessCtrl As IVMRWindowlessControl9 = Nothing
	Private handlersAdded As Boolean = false
	Private m_hwin As Control
	Private m_sFileName  As String
	Private m_videoWidth As Integer
	Private m_videoHeight As Integer
	Private m_stride As Integer

	Public Delegate Sub DxPlayEvent(ByVal sender As Object)

	Public Event StopPlay As DxPlayEvent

	Private m_Bitmap As Bitmap = Nothing ' For the bitmap that will be used to render the video frames to
	Private m_sampGrabber As ISampleGrabber
	Private m_ImageSize As Integer

	Private Enum GraphState

		Stopped
		Paused
		Running
		Exiting

	End Enum

	Private m_State As GraphState = GraphState.Stopped


    Public ReadOnly Property FileName() As String
        Get
            Return m_sFileName
        End Get
    End Property

    ''' <summary> Destructor </summary>
	Public Sub Dispose() Implements IDisposable.Dispose

		CloseInterfaces()

	End Sub

	''' <summary> Tear down everything downstream of the source filter. </summary>
	Private Sub CloseInterfaces()

		' Let the event thread end before the graph goes. It may be raising StopPlay, whose handler
		' waits on this thread, so messages are handled meanwhile.
		m_State = GraphState.Exiting
		If eventThread IsNot Nothing AndAlso eventThread IsNot Threading.Thread.CurrentThread Then
			Do Until eventThread.Join(10)
				Application.DoEvents()
			Loop
			eventThread = Nothing
		End If

		' Stop the graph
		If mediaControl IsNot Nothing Then
			mediaControl.[Stop]()
		End If

		' SystemEvents is static and holds a reference to every handler, so it must be unhooked or
		' this instance stays reachable after Dispose.
		If handlersAdded Then
			RemoveHandlers()
		End If

		' windowlessCtrl is a cast of vmr9, not a separate object, so it is cleared here rather
		' than released on its own.
		If vmr9 IsNot Nothing Then
			If Marshal.IsComObject(vmr9) Then Marshal.ReleaseComObject(vmr9)
			vmr9 = Nothing
			windowlessCtrl = Nothing
		End If

		' mediaControl and mediaEvent are casts of graphBuilder and go with it.
		If graphBuilder IsNot Nothing Then
			If Marshal.IsComObject(graphBuilder) Then Marshal.ReleaseComObject(graphBuilder)
			graphBuilder = Nothing
			mediaControl = Nothing
			mediaEvent = Nothing
		End If

	End Sub

	''' <summary> Remove the event handlers. </summary>
	Private Sub RemoveHandlers()

		handlersAdded = False
		RemoveHandler m_hwin.Paint, AddressOf MainForm_Paint
		RemoveHandler m_hwin.Resize, AddressOf MainForm_ResizeMove
		RemoveHandler m_hwin.Move, AddressOf MainForm_ResizeMove
		RemoveHandler SystemEvents.DisplaySettingsChanged, AddressOf SystemEvents_DisplaySettingsChanged

	End Sub

	''' <summary> Add the event handlers. </summary>
	Private Sub AddHandlers()

		AddHandler m_hwin.Paint, AddressOf MainForm_Paint
		AddHandler m_hwin.Resize, AddressOf MainForm_ResizeMove
		AddHandler m_hwin.Move, AddressOf MainForm_ResizeMove
		AddHandler SystemEvents.DisplaySettingsChanged, AddressOf SystemEvents_DisplaySettingsChanged
		handlersAdded = True
	End Sub

	''' <summary> Start the video playback. </summary>
	Public Sub RunGraph()

		' Does nothing until BuildGraph has succeeded; a failing HRESULT is thrown as an
		' exception.
		If mediaControl IsNot Nothing Then
			Dim hr As Integer = mediaControl.Run()
			DsError.ThrowExceptionForHR(hr)
		End If

	End Sub

	''' <summary> Stop the video playback. </summary>
	Public Sub StopGraph()

		If mediaControl IsNot Nothing Then
			Dim hr As Integer = mediaControl.Stop()
			DsError.ThrowExceptionForHR(hr)
		End If

	End Sub

	''' <summary> Rewind video to the beginning. </summary>
	Public Sub Rewind()
		' Needs a built graph; before BuildGraph or after Dispose, graphBuilder is Nothing and
		' this throws. IMediaPosition times are in seconds.
		Dim mp As IMediaPosition = DirectCast(graphBuilder, IMediaPosition)
		Dim hr As Integer = mp.put_CurrentPosition(0)
	End Sub

    ''' <summary> Get/Set CurrentPosition </summary>
    Public Property PosicionActual() As Double
        Get
            Dim mp As IMediaPosition = DirectCast(graphBuilder, IMediaPosition)
            Dim pos As Double
            Dim hr As Integer = mp.get_CurrentPosition(pos)
            Return pos
        End Get
        Set(value As Double)
            Dim mp As IMediaPosition = DirectCast(graphBuilder, IMediaPosition)
            Dim hr As Integer = mp.put_CurrentPosition(value)
        End Set
    End Property

    ''' <summary> Get Duration </summary>
    Public Function Duracion() As Double
        Dim mp As IMediaPosition = DirectCast(graphBuilder, IMediaPosition)
        Dim pos As Double
        Dim hr As Integer = mp.get_Duration(pos)
        Return pos
    End Function


    ''' <summary> Build the capture graph. </summary>
    Public Sub BuildGraph(ByVal fileName As String, ByVal hWin As Control)
        ' Order matters: the VMR-9 is configured and added before RenderFile, so RenderFile
        ' connects the video stream to it instead of adding a default renderer.
        Dim hr As Integer = 0
        m_hwin = hWin
        m_sFileName = fileName
        Try
            ' Make a new filter graph
            graphBuilder = DirectCast(New FilterGraph(), IFilterGraph2)

            ' Get the Media Control interface, used to start/stop playback.
            mediaControl = DirectCast(graphBuilder, IMediaControl)

            vmr9 = DirectCast(New VideoMixingRenderer9(), IBaseFilter)

            ' Set up VMR-9 in windowless mode

            ConfigureVMR9InWindowlessMode(hWin)

            hr = graphBuilder.AddFilter(vmr9, "Video Mixing Renderer 9")
            DsError.ThrowExceptionForHR(hr)

            ' Have DirectShow find the correct render/effect filters
            hr = graphBuilder.RenderFile(fileName, Nothing)
            DsError.ThrowExceptionForHR(hr)

            ' Watch the graph's events on a thread of its own, to hear when the video ends.
            mediaEvent = DirectCast(graphBuilder, IMediaEvent)
            eventThread = New Threading.Thread(AddressOf EventWait)
            eventThread.IsBackground = True
            eventThread.Start()
        Catch ex As Exception
            ' On any failure everything is released and only a message is shown. Nothing is thrown
            ' to the caller, and RunGraph then does nothing.
            CloseInterfaces()
            MessageBox.Show("An error occured during the graph building : " & vbCrLf & vbCrLf & ex.Message, "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.[Error])
        End Try
    End Sub

	''' <summary>
	''' Reads the graph's events until the graph is closed. At the end of the video it stops the
	''' graph and raises StopPlay, on this thread.
	''' </summary>
	Private Sub EventWait()

		Dim ec As EventCode
		Dim p1, p2 As IntPtr

		Do While m_State <> GraphState.Exiting
			' The short timeout lets the thread see Exiting soon after CloseInterfaces sets it.
			Dim hr As Integer = mediaEvent.GetEvent(ec, p1, p2, 100)
			If hr >= 0 Then
				mediaEvent.FreeEventParams(ec, p1, p2)
				If ec = EventCode.Complete Then
					StopGraph()
					RaiseEvent StopPlay(Me)
				End If
			End If
		Loop

	End Sub

	''' <summary>
	''' Streams and mode must be set before the renderer's pins connect. A windowless renderer has
	''' no window of its own, so the host control must forward paint, resize, move and display
	''' changes to it.
	''' </summary>
	Private Sub ConfigureVMR9InWindowlessMode(ByVal hWin As Control)

		Dim hr As Integer = 0

		' Set the number of input pins for VMR-9
		Dim filterConfig9 As IVMRFilterConfig9 = DirectCast(vmr9, IVMRFilterConfig9)
		hr = filterConfig9.SetNumberOfStreams(1)
		DsError.ThrowExceptionForHR(hr)

		' Set windowless mode on for VMR-9
		hr = filterConfig9.SetRenderingMode(VMR9Mode.Windowless)
		DsError.ThrowExceptionForHR(hr)

		' Get the windowless control interface
		windowlessCtrl = DirectCast(vmr9, IVMRWindowlessControl9)

		' Set the associated handle for the windowless control (the panel)
		hr = windowlessCtrl.SetVideoClippingWindow(hWin.Handle)
		DsError.ThrowExceptionForHR(hr)

		' Aspect ratio mode is "Letter Box" - black bars are
		' drawn above and below the video image.
		hr = windowlessCtrl.SetAspectRatioMode(VMR9AspectRatioMode.LetterBox)
		DsError.ThrowExceptionForHR(hr)


		AddHandlers()

		' No Resize event has fired yet, so the video rectangle is sized to the current client
		' area here.
		MainForm_ResizeMove(Nothing, Nothing)

	End Sub

	''' <summary> This method is called whenever the Paint event is raised.  It
	''' asks the IVMRWindowlessControl9 to repaint the video. </summary>
	Private Sub MainForm_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

		If windowlessCtrl IsNot Nothing Then
			' The HDC must be released before the Graphics object is used again.
			Dim hdc As IntPtr = e.Graphics.GetHdc()
			Dim hr As Integer = windowlessCtrl.RepaintVideo(m_hwin.Handle, hdc)

			e.Graphics.ReleaseHdc(hdc)
		End If

	End Sub

	' If the display resolution changes, tell the IVMRWindowlessControl9 interface.

	Private Sub SystemEvents_DisplaySettingsChanged(ByVal sender As Object, ByVal e As EventArgs)

		If windowlessCtrl IsNot Nothing Then
			Dim hr As Integer = windowlessCtrl.DisplayModeChanged()
		End If

	End Sub

	''' <summary> This method is called whenever the application receives a WM_SIZE or
	''' WM_MOVE message.  It sets the video window to be the same size as the
	''' the windows client area. </summary>
	Private Sub MainForm_ResizeMove(ByVal sender As Object, ByVal e As EventArgs)
		If windowlessCtrl IsNot Nothing Then

			' Nothing for the source means the whole frame. The frame is letterboxed inside the
			' full client rectangle.
			Dim hr As Integer = windowlessCtrl.SetVideoPosition(Nothing, DsRect.FromRectangle(m_hwin.ClientRectangle))

		End If
	End Sub

    ''' <summary> This method grabs a frame from a video and returns it as a Bitmap </summary>
    Public Function snapImage() As Bitmap

        ' Returns Nothing when no graph is built or the grab fails.
        If windowlessCtrl IsNot Nothing Then

            Dim p As IntPtr = IntPtr.Zero
            Dim img As Bitmap = Nothing

            Try
                ' The renderer allocates a packed DIB (BITMAPINFOHEADER followed by pixels) with
                ' CoTaskMemAlloc, so the caller must free it with FreeCoTaskMem.
                Dim hr As Integer = windowlessCtrl.GetCurrentImage(p)
                DsError.ThrowExceptionForHR(hr)

                If p <> IntPtr.Zero Then
                    Dim bmi As New BitmapInfoHeader
                    Marshal.PtrToStructure(p, bmi)


                    ' Pixels start after the 40-byte header. Stride is bytes per pixel times
                    ' width, e.g. 32 bits at 640 wide = 2560 bytes. The format is read as 32 bpp.
                    Dim imgB As New Bitmap(bmi.Width, bmi.Height, CInt(bmi.BitCount / 8 * bmi.Width), Imaging.PixelFormat.Format32bppRgb, New IntPtr(p.ToInt64() + 40))

                    ' DIB rows are stored bottom-up. Rotate180 plus FlipX equals a vertical flip,
                    ' which puts row 0 at the top.
                    imgB.RotateFlip(RotateFlipType.Rotate180FlipX)

                    img = imgB

                End If
            Catch ex As Exception
                ' Shouldn't have any errors, but just in case....
                MessageBox.Show("Failed getting image: " & ex.Message)
            Finally
                ' The flipped bitmap still reads the memory freed below, so a copy is kept.
                If img IsNot Nothing Then
                    img = New Bitmap(img)
                End If
                Marshal.FreeCoTaskMem(p)
            End Try

            Return img

        End If

        Return Nothing

    End Function

End Class
