''' <summary>
''' Shows one photo enlarged, lets the user delete it, and lets the user drag a line across it with
''' the left mouse button. verFoto takes the image and the Name from another PictureBox, and that
''' Name is later read as the photo's idFotos. On delete, the click handler finds the record through
''' AccesosFotos, disposes the image, and removes both the file and the row. It then sets
''' DialogResult to OK, or to No when the user declines, so the caller can tell what happened. The
''' mouse handlers share m_line and picFoto.Capture: MouseDown starts a drag, MouseMove shows the
''' drag angle on the delete button, and Paint draws the line.
''' </summary>
Public Class frmFotoAmpliada

    Private Sub btCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCerrar.Click
        '16/06/2013 - Cuando cerramos el frmFotoAmpliada, liberamos los recursos
        Me.Close()
        ' Once the form is closed, the base Dispose releases the form's resources.
        MyBase.Dispose()
    End Sub

    Public Sub verFoto(ByVal foto As PictureBox)
        'capturamos la imagen
        If Not foto.BackgroundImage Is Nothing Then

            ' An image whose pixel format is Undefined is not shown, and the box keeps what it
            ' had.
            If foto.BackgroundImage.PixelFormat <> Imaging.PixelFormat.Undefined Then
                ' The same Image object is assigned, so this box and the source box share it.
                picFoto.BackgroundImage = foto.BackgroundImage
                ' The click handler reads this Name back as the photo id, and while Name is still
                ' "picFoto" the database steps are skipped.
                picFoto.Name = foto.Name
                picFoto.BackgroundImageLayout = ImageLayout.Stretch
            End If
        End If

    End Sub


    Private Sub btBorrarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorrarFoto.Click

        Dim accFoto As New AccesosFotos
        Dim datosFoto As New DatosFotos

        Dim result As DialogResult = MessageBox.Show("¿Quiere borrar la foto?", _
                                                   "Borrar foto", _
                                                   MessageBoxButtons.YesNo, _
                                                   MessageBoxIcon.Question, _
                                                   MessageBoxDefaultButton.Button2, _
                                                   0, False)

        If result = Windows.Forms.DialogResult.Yes Then
            ' OK tells the caller that the deletion was confirmed.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            'obtenemos los datos de la foto seleccionada
            If picFoto.Name <> "picFoto" Then
                ' Name must convert to an integer, or CInt throws.
                datosFoto.AsignarDatos(accFoto.SeleccionarFoto(CInt(picFoto.Name)))
            End If

            'borramos la foto del disco y de la BBDD 
            If Not picFoto.BackgroundImage Is Nothing Then
                picFoto.BackgroundImage.Dispose()
            End If
            picFoto.Image = Nothing
            picFoto.BackgroundImage = Nothing

            ' The path comes from the record looked up above.
            If My.Computer.FileSystem.FileExists(datosFoto.rutaFoto) Then
                My.Computer.FileSystem.DeleteFile(datosFoto.rutaFoto)
            End If

            If picFoto.Name <> "picFoto" Then
                accFoto.BorrarFoto(datosFoto)
            End If

        Else
            ' No tells the caller that nothing was deleted.
            Me.DialogResult = Windows.Forms.DialogResult.No

        End If
        'cerramos la ventana
        Me.Close()
    End Sub

    'objetos para crear las lineas
    Dim m_lstOfLine As New System.Collections.Generic.List(Of Line)
    ''' <summary>
    ''' Holds the line currently being dragged, which MouseDown replaces with a new one.
    ''' </summary>
    Dim m_line As New Line()

    Private Sub picFoto_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picFoto.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Capture keeps mouse events coming to the box outside its bounds, and MouseMove and
            ' MouseUp test it to know a drag is under way.
            picFoto.Capture = True
            m_line = New Line()
            m_line.Point1 = e.Location
        End If
    End Sub

    Private Sub picFoto_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picFoto.MouseMove


        ' Drawn on the box's surface, not into the photo, which the source box shares.
        Dim grfx As Graphics = picFoto.CreateGraphics()
        Dim newPoint As New Point(0, 0)
        ' picFoto_Paint does not redraw these shapes, so the Refresh below wipes them.
        grfx.FillEllipse(Brushes.White, New Rectangle(100, 100, 100, 100))
        grfx.FillRectangle(Brushes.Azure, New Rectangle(100, 100, 50, 50))
        grfx.Dispose()

        If Not (m_line Is Nothing) Then
            If picFoto.Capture Then
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' The start point is reset to (0,0) on each move, so during a drag the line
                    ' runs from the box's top-left corner to the cursor.
                    m_line.Point1 = newPoint
                    m_line.Point2 = e.Location
                    picFoto.Refresh()

                    ' The arguments reach MATH_Atan2 as X = e.X - 1 and Y = e.Y - 1, so a cursor
                    ' at (101,101) gives atan(100/100) = 0.7854 rad, which is 45.02 degrees.
                    Dim angle As Single = MATH_GetAngle(1, 1, e.Y, e.X)

                    If angle <= 0 Then
                        ' Values in (-180,0] are moved to [180,360), so -45.02 becomes 314.98 and
                        ' rounds to 315, and 0 becomes 360.
                        angle = System.Math.Round(180 + (180 - -angle))
                    Else
                        angle = System.Math.Round(angle)
                    End If

                    ' The delete button's caption serves as the display for the angle.
                    btBorrarFoto.Text = angle.ToString
                End If
            End If
        End If

    End Sub

    Private Sub picFoto_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picFoto.MouseUp
        If (Not (m_line Is Nothing)) Then
            If picFoto.Capture Then
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' The line keeps its final end point, and releasing Capture ends the drag.
                    m_line.Point2 = e.Location
                    picFoto.Capture = False
                    picFoto.Refresh()
                End If
            End If
        End If
    End Sub

    Private Sub picFoto_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles picFoto.Paint
        ' Stored lines are drawn first and the current line last, so the current line appears on
        ' top.
        m_lstOfLine.ForEach(Sub(item) item.Draw(e.Graphics))
        If Not (m_line Is Nothing) Then
            m_line.Draw(e.Graphics)
        End If
    End Sub

    Private Sub DrawACircle(ByRef g As Graphics, ByRef center As Point, ByVal radius As Integer)
        Dim blackPen As System.Drawing.Pen = New Pen(Color.Red)
        ' The rectangle's corner is half of the center's coordinates, so center (50,30) with
        ' radius 10 gives Rectangle(25,15,20,20).
        Dim ellipseRect As Rectangle = New Rectangle(center.X / 2, center.Y / 2, radius * 2, radius * 2)
        g.DrawEllipse(blackPen, ellipseRect)
    End Sub

    Private Const PI As Single = 3.1415927


    Function MATH_GetAngle( _
     ByVal X1 As Single, ByVal Y1 As Single, _
     ByVal X2 As Single, ByVal Y2 As Single) As Single
        '// -------------------------------------------------------------------------
        '// Return the angle, in degrees, for the line drawn from
        '// Point 1 : (X1, Y1)
        '//                to
        '// Point 2 : (X2, Y2)
        '// --------------------------------------------------------------------------

        '// Return the angle using the ATAN 2 method
        MATH_GetAngle = MATH_Atan2(Y2 - Y1, X2 - X1) * 180 / 3.14

    End Function

    ''' <summary>
    ''' Works out the quadrant-correct angle of the point (X,Y) in radians, within (-pi, pi].
    ''' </summary>
    Function MATH_Atan2(ByVal X As Double, ByVal Y As Double) As Double
        ' // -------------------------------------------------------------------------
        ' // Purpose  : To perform a 360 degree arc tangent
        ' // Parms    : X and Y co-ordinates
        ' // Returns  : Angle in RADIANS, NOT DEGREES
        ' // -------------------------------------------------------------------------

        On Error GoTo ExitProc

        ' // -------------------------------------------------------
        ' // Check to see if the Y co-ordinate is very small
        ' // -------------------------------------------------------
        If System.Math.Abs(X) < 0.0000001 Then
            ' Testing X against 1e-7 avoids dividing by zero: the origin gives 0, and any other
            ' point gives plus or minus pi/2 according to the sign of Y.
            If System.Math.Abs(Y) < 0.0000001 Then
                MATH_Atan2 = 0
            ElseIf Y > 0 Then
                MATH_Atan2 = (System.Math.PI / 2)
            Else
                MATH_Atan2 = (-(System.Math.PI / 2))
            End If
        Else

            ' // -----------------------------------------------------
            ' // Find the arc tangent of Y/X
            ' // -----------------------------------------------------
            MATH_Atan2 = System.Math.Atan(Y / X)

            ' // -----------------------------------------------------
            ' // If X is less than 0, and adjust accordingly
            ' // -----------------------------------------------------
            If X < 0 Then
                If Y >= 0 Then
                    ' Atan alone covers only two quadrants, so adding or subtracting pi is needed;
                    ' X=-1, Y=1 gives -pi/4 + pi = 3pi/4.
                    MATH_Atan2 = (System.Math.PI + MATH_Atan2)
                Else
                    MATH_Atan2 = (MATH_Atan2 - System.Math.PI)
                End If
            End If

        End If
Exit Function
' A runtime error jumps here, and the function returns whatever value had been assigned so far, or
' 0 if none had.
ExitProc:

        Exit Function

    End Function

End Class
