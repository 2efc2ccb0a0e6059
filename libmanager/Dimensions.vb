Public Class Dimensions

    '============ Private Property Defalt ================

    Private Shared IESNA_TYPE As String = ""

    ''' <summary>
    ''' Holds the shared standard name that Analyze_LuminaireShape switches on. It starts empty, and
    ''' any value other than the two exact names that method tests sends it to its "Point" default.
    ''' </summary>
    Public Shared Property Set_IESNA_TYPE As String
        Get
            Return IESNA_TYPE
        End Get
        Set(value As String)
            IESNA_TYPE = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the magnitude of a, so -2.5 gives 2.5, while 2.5 and 0 come back unchanged.
    ''' </summary>
    Public Shared Function ConvertNum(ByVal a As Double)

        Dim c As Double = 0.0
        If a < 0 Then
            c = a * (-1)
        Else
            c = a
        End If

        Return c

    End Function
    Public Shared Function Analyze_LuminaireShape(ByVal width As Double, ByVal lenght As Double, ByVal height As Double)

        Dim xx As String = "Point"

        ' Only the stored standard picks the branch, and every path, including the fallback,
        ' yields "Point".
        Select Case IESNA_TYPE
            Case "IESNA:LM-63-95"
                xx = LuminaireShape_IESNA1995()
            Case "IESNA:LM-63-2002"
                xx = LuminaireShape_IESNA2002()
            Case Else
                xx = "Point"
        End Select

        Return xx

    End Function
    Private Shared Function LuminaireShape_IESNA1995()


        Dim shape_string_AV_75 As String = "Point"


        Return shape_string_AV_75

    End Function
    Private Shared Function LuminaireShape_IESNA2002()
        Dim shape_string_AV_75 As String = "Point"

        Return shape_string_AV_75

    End Function
    ''' <summary>
    ''' Expects at least four values in the order width, length, height, radius. All four are read
    ''' up front even for "Point", so a shorter array throws before any shape is checked.
    ''' </summary>
    Public Shared Function Set_NewLuminaireShape(ByVal LuminaireShape As String, ByVal dimension() As Double)
        Dim width As Double = dimension(0)
        Dim lenght As Double = dimension(1)
        Dim height As Double = dimension(2)
        Dim radius As Double = dimension(3)

        ' The three elements start at zero, so a name matching no case returns {0, 0, 0}, the same
        ' as "Point".
        Dim p(2) As Double
        Select Case LuminaireShape
            Case "Point"
                p(0) = 0.0
                p(1) = 0.0
                p(2) = 0.0
            Case "Rectangular"
                p(0) = width
                p(1) = lenght
                p(2) = 0.0
            Case "Rectangular with Luminous Sides"
                p(0) = width
                p(1) = lenght
                p(2) = height
            ' Curved axes take the negated size, straight extents keep the given value and absent
            ' ones stay zero. For example, radius 0.3 gives {-0.3, -0.3, 0}.
            Case "Circular"
                p(0) = radius * (-1.0)
                p(1) = radius * (-1.0)
                p(2) = 0.0
            Case "Ellipse"
                p(0) = width * (-1.0)
                p(1) = lenght * (-1.0)
                p(2) = 0.0
            ' Radius 0.2 and height 0.5 give {-0.2, -0.2, 0.5}: the round cross-section is negated
            ' and the straight height is kept.
            Case "Vertical Cylinder"
                p(0) = radius * (-1.0)
                p(1) = radius * (-1.0)
                p(2) = height
            Case "Vertical Ellipsoidal Cylinder"
                p(0) = width * (-1.0)
                p(1) = lenght * (-1.0)
                p(2) = height
            Case "Sphere"
                p(0) = radius * (-1.0)
                p(1) = radius * (-1.0)
                p(2) = radius * (-1.0)
            Case "Ellipsoidal Spheroid"
                p(0) = width * (-1.0)
                p(1) = lenght * (-1.0)
                p(2) = height * (-1.0)
            ' Length stays unnegated on the second axis as the straight run, while the round
            ' cross-section puts -radius on the first and third.
            Case "Horizontal Cylinder Along Photometric Horizontal"
                p(0) = radius * (-1.0)
                p(1) = lenght
                p(2) = radius * (-1.0)
            Case "Horizontal Ellipsoidal Cylinder Along Photometric Horizontal"
                p(0) = width * (-1.0)
                p(1) = lenght
                p(2) = height * (-1.0)
            Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                p(0) = width
                p(1) = radius * (-1.0)
                p(2) = radius * (-1.0)
            Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                p(0) = width
                p(1) = lenght * (-1.0)
                p(2) = height * (-1.0)
            Case "Vertical Circle Facing Photometric Horizontal", "Vertical Circle Facing Photometirc Horizontal"
                p(0) = radius * (-1.0)
                p(1) = 0.0
                p(2) = radius * (-1.0)
            Case "Vertical Ellipse Facing Photometric Horizontal"
                p(0) = width * (-1.0)
                p(1) = 0.0
                p(2) = height * (-1.0)
        End Select

        Return p

    End Function

End Class
