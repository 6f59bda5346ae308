''' <summary>
''' A segment between two points in control coordinates. Both start at (0,0) until set.
''' </summary>
Public Class Line
    Private m_point1 As New Point(0, 0)
    Private m_point2 As New Point(0, 0)


    Public Property Point1() As Point
        Get
            Return m_point1
        End Get
        Set(ByVal value As Point)
            m_point1 = value
        End Set
    End Property
    Public Property Point2() As Point
        Get
            Return m_point2
        End Get
        Set(ByVal value As Point)
            m_point2 = value
        End Set
    End Property
    Public Sub Draw(ByVal grfx As Graphics)
        If grfx Is Nothing Then
            Throw New ArgumentNullException("grfx")
        End If

        ' Pens.Red is a shared system pen and must not be disposed.
        grfx.DrawLine(Pens.Red, m_point1, m_point2)
    End Sub
End Class

''' <summary>
''' A Point2 with a radius; the center is held in the inherited mX and mY.
''' </summary>
Public Class Circle
    Inherits Point2

    Private mRadius As Double


    ' Default constructor
    Public Sub New()
        ' implicit call to default Point constructor occurs here
        Radius = 0.0
    End Sub


    ' calculate Circle diameter  
    Public Function Diameter() As Double
        ' Example: radius 2.5 gives diameter 5.
        Return mRadius * 2
    End Function


    ' calculate Circle circumference 
    Public Function Circumference() As Double
        Return Math.PI * Diameter()
    End Function


    ' calculate Circle area  
    Public Overridable Function Area() As Double
        Return Math.PI * Math.Pow(mRadius, 2)
    End Function


    ' return String representation of Circle object 
    Public Overrides Function ToString() As String

        Return "Center = [" & mX & ", " & mY & _
           "]; Radius = " & mRadius

    End Function

    ' validate and set radius 
    Public Property Radius() As Double
        Get
            Return mRadius
        End Get
        Set(ByVal RadiusValue As Double)
            ' Zero or negative values are ignored and the radius keeps its value, so it stays 0
            ' until a positive value is set.
            If RadiusValue > 0 Then
                mRadius = RadiusValue
            End If
        End Set
    End Property


    ' Constructor
    Public Sub New(ByVal xValue As Integer, _
                   ByVal yValue As Integer, _
                   ByVal radiusValue As Double)
        ' Point2's no-argument constructor runs first, then the fields are set directly, bypassing
        ' the X and Y properties.
        mX = xValue
        mY = yValue
        Radius = radiusValue
    End Sub

End Class

''' <summary>
''' Integer coordinates with no range checks.
''' </summary>
Public Class Point2

    ' inherited by derived class
    Protected mX As Integer
    Protected mY As Integer


    ' no-argument constructor 
    Public Sub New()
        X = 0 ' this is x property, not mX
        Y = 0 ' this is y property, not mY
    End Sub

    ' constructor 
    Public Sub New(ByVal xValue As Integer, _
                   ByVal yValue As Integer)
        X = xValue ' delegate work to X property
        Y = yValue ' delegate work to Y property
    End Sub


    ' read-write x property 
    Public Property X() As Integer
        Get
            Return mX
        End Get
        Set(ByVal xValue As Integer)
            mX = xValue ' no need for validation
        End Set
    End Property

    ' read-write y property 
    Public Property Y() As Integer
        Get
            Return mY
        End Get
        Set(ByVal yValue As Integer)
            mY = yValue ' no need for validation
        End Set
    End Property

    ' overridden Object member 
    Public Overrides Function ToString() As String
        Return "[" & mX & ", " & mY & "]"
    End Function

End Class
