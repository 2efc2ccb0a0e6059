Imports System.Runtime.InteropServices
Imports libcalculation
Imports libcore
Imports libevaluation
Imports libtools
Imports libvisualization
Imports libmanager

Partial Public Class Main
    Inherits Form

    Public Enum ResizeDirection
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum

    ''' <summary>
    ''' Runs the whole evaluation: it resamples the symmetrized table, rotates and tilts it when the
    ''' peak is off-axis, pins the first vertical column to CBCP, scales to the absolute flux, and
    ''' derives beam and field ellipses and lumens for form_BeamAndFieldAngles. As an Async Sub it
    ''' returns to its caller at the first Await, so callers can neither wait for it nor catch its
    ''' exceptions. When started on the UI thread, the code after the delay resumes there, which the
    ''' label writes at the end need.
    ''' </summary>
    Private Async Sub calcBeamAndFieldAngle()

        'Needs a timer here to allow the progress to be displayed
        'correctly and to allow the form to function correctly with
        'closure. This 200ms is not detectable by the user, however
        'just enough time to let the processes to complete.
        Await Task.Delay(200)

        Dim distributionfunctions As New CoreFunctions.DistributionFunctions
        Dim beamAngleCalc As New BeamAngle
        Dim centroid As New BeamAngle.Centroid
        Dim axis As New BeamAngle.Axis
        Dim calculations As New BeamAngle.Calculations
        Dim tiltCalc As New Tilt
        Dim rotateCalc As New Rotate
        Dim xyzCalc As New XYZ
        Dim dc As New DistributionConverter

        'Reload the location of centre beam candela point to a local variable
        Dim locationOfCBCP() As Double = libcore.GlobalVariables.LocationOfCBCP
        Dim CBCP As Double = libcore.GlobalVariables.CBCP

        'Reload the intensity distribution in CG
        dc.O_HorizontalAngles = libcore.GlobalVariables.Symmetrized_H
        dc.O_VerticalAngles = libcore.GlobalVariables.Symmetrized_V
        dc.O_IntDistr = libcore.GlobalVariables.Symmetrized_IntDistrTable
        ' The step sizes must be set before the three getters below, because HA, VA and intDistrCG
        ' are read from the converter afterwards. Every later table in this method is indexed by
        ' these same HA and VA lengths.
        dc.HSTEP = 2.5
        dc.VSTEP = 1
        Dim HA() As Double = dc.getHorizontalAngles()
        Dim VA() As Double = dc.getVerticalAngles()
        Dim intDistrCG(,) As Double = dc.getIntDistr()

        'Declare the centered intensity distribution table in CG
        Dim intDistrCgCentered(,) As Double

        'If the beam is not mirrored
        ' An on-axis centroid comes back as a residue such as 1.5E-15, so the angle is compared at
        ' the two decimals the tilt below is rounded to.
        If Math.Round(locationOfCBCP(1), 2) = 0 Then

            'Reload the intensity distribution table in CG
            intDistrCgCentered = intDistrCG

            'If the beam is mirrored
        Else

            'Declare the angles for a beam with mirroring
            Dim tiltAngle As Double = -1 * Math.Round(libcore.GlobalVariables.LocationOfCBCP(1), 2)
            ' This branch runs only when the second coordinate of the peak location is non-zero.
            ' Both angles are the negated, two-decimal-rounded location; for example, an azimuth
            ' of 12.3456 gives a rotateAngle of -12.35.
            Dim rotateAngle As Double = -1 * Math.Round(libcore.GlobalVariables.LocationOfCBCP(0), 2)

            'Set the intensity at the centre beam candela point
            xyzCalc.V0 = libcore.GlobalVariables.CBCP

            'Declare the main intensity value in combination with the other distribution functions
            distributionfunctions.O_HorizontalAngles = HA
            ' getIntensityAt below looks up values in this same resampled grid, so the peak
            ' intensity comes from the table being transformed.
            distributionfunctions.O_VerticalAngles = VA
            distributionfunctions.O_IntDistr = intDistrCG

            'Find the location of centre beam candela point in non rotated CG coordinate system
            Dim locationOfCBCPnonRotated() As Double = xyzCalc.getMirroredIntensityVectorInCg(libcore.GlobalVariables.LocationOfCBCP(0), libcore.GlobalVariables.LocationOfCBCP(1), libcore.GlobalVariables.CBCP)
            'Find the intensity value at the centre beam candela point in degrees
            Dim intMaxNonRotated As Double = distributionfunctions.getIntensityAt(locationOfCBCPnonRotated(0), locationOfCBCPnonRotated(1))
            'Find the direction of CBCP after centering in CG
            Dim locationOfCBCPcentered() As Double = xyzCalc.getTransformedIntensityVectorInCg(locationOfCBCPnonRotated(0), locationOfCBCPnonRotated(1), intMaxNonRotated, rotateAngle, tiltAngle, 0)
            'Update the vertical angle of the centre beam candela point to the centered one
            xyzCalc.V180 = locationOfCBCPcentered(2)

            'Convert the intensity distribution in CG to XYZ
            xyzCalc.O_HorizontalAngles = HA
            ' transformCGtoXYZ is reached only after V0 and V180 have been assigned above, so the
            ' conversion sees the peak intensity and the centred vertical angle.
            xyzCalc.O_VerticalAngles = VA
            xyzCalc.O_IntDistr = intDistrCG
            Dim xyzTable As DataTable = xyzCalc.transformCGtoXYZ()

            'Rotate the beam to find around beam/field angles
            rotateCalc.XYZ = xyzTable
            ' The rotation is applied first and the tilt then works on its output. Swapping the
            ' two steps would generally give a different table, because rotations about different
            ' axes do not commute.
            rotateCalc.rotateAngle = rotateAngle
            Dim rotatedXYZ As DataTable = rotateCalc.getRotatedXYZ()

            'Tilt the beam to find around beam/field angles
            tiltCalc.XYZ = rotatedXYZ
            tiltCalc.tiltAngle = tiltAngle
            Dim tiltedXYZ As DataTable = tiltCalc.getTiltedXYZ()

            'Convert the relocated intensity distribution back to CG
            intDistrCgCentered = xyzCalc.transformXYZtoCG(tiltedXYZ)

        End If

        'Set the intensity at the first vertical angle of each horizontal plane to the CBCP
        For i As Integer = 0 To HA.Length - 1
            ' Every horizontal plane gets the same value at vertical index 0. In the unrotated
            ' branch intDistrCgCentered is the same array object as intDistrCG, so this loop
            ' writes into intDistrCG as well.
            intDistrCgCentered(i, 0) = CBCP
        Next

        'Declare the lumen calculator
        Dim lumen As New LumenCalculator
        ' The limits 0–360 and 0–180 cover the whole sphere, so the flux is that of the full
        ' centred table, including the CBCP column written above.
        lumen.startHorizontalAngle = 0
        lumen.endHorizontalAngle = 360
        lumen.startVerticalAngle = 0
        lumen.endVerticalAngle = 180
        lumen.O_CandelaMultiplier = libcore.GlobalVariables.CandellaMultiplier
        lumen.O_HorizontalAngles = HA
        lumen.O_VerticalAngles = VA
        lumen.O_IntDistr = intDistrCgCentered

        'Find the calculated luminous flux
        Dim calculatedLuminousFlux As Double = lumen.getTotalFlux()
        'Scale the intensity distribution according to absolute luminous flux
        intDistrCgCentered = dc.convertTotalFluxToValue(GlobalVariables.ABS_TotalFlux, calculatedLuminousFlux, intDistrCgCentered)

        'Update the beam angle module with final processed data
        BeamAngle.O_HorizontalAngles = HA
        ' These are assigned through the type name, so they are shared members. The axis and
        ' calculations calls below receive no table of their own and run only after these
        ' assignments.
        BeamAngle.O_VerticalAngles = VA
        BeamAngle.O_IntDistr = intDistrCgCentered

        'Declare the beam angles 50%, 10%
        Dim beamAxisBelow10(,) As Double = axis.getAxisBelowPercent(50)
        ' The result for 50 feeds every beam value below and the result for 10 feeds every field
        ' value.
        Dim fieldAxisBelow50(,) As Double = axis.getAxisBelowPercent(10)

        'Calculate the long and short axis of both beam and field
        Dim beamAxisESH() As Double = axis.getAxisComplexTable(beamAxisBelow10)
        ' Index 0 is read as centroid azimuth, 1 as elevation, 2 and 3 as the two half-axes, and 4
        ' as the rotation angle.
        Dim fieldAxisESH() As Double = axis.getAxisComplexTable(fieldAxisBelow50)

        'Calculate the maximum candela of the luminaire (MBCP)
        Dim MBCP As Double = 0

        'Scan the intensity distribution to find the MBCP
        'Horizontal planes
        For i As Integer = 0 To HA.Length - 1
            'Vertical planes
            For j As Integer = 0 To VA.Length - 1
                'Compare the candela values and detect the maximum candela in the IDT of measured beam
                MBCP = Math.Max(intDistrCgCentered(i, j), MBCP)
            Next
        Next

        'Declare beam axis values
        Dim beamCentroidAzimuth As Double = beamAxisESH(0)
        Dim beamCentroidElevation As Double = beamAxisESH(1)
        ' Max and Min order the half-axes regardless of which index holds which. For example,
        ' values 12 and 9 give beamShortAxis 12, full horizontal 24, beamLongAxis 9 and full
        ' vertical 18.
        Dim beamShortAxis As Double = Math.Max(beamAxisESH(2), beamAxisESH(3))
        Dim beamLongAxis As Double = Math.Min(beamAxisESH(2), beamAxisESH(3))
        Dim beamRotationAngle As Double = beamAxisESH(4)
        Dim beamEllipseFullRadiusHorizontal As Double = beamShortAxis * 2
        Dim beamEllipseFullRadiusVertical As Double = beamLongAxis * 2
        ' Because the larger full value is divided by the smaller, the result is never negative
        ' for positive axes; 24 and 18 give (24/18 − 1) × 100 ≈ 33.3 %. A zero smaller axis yields
        ' an infinite or NaN Double rather than an exception.
        Dim beamEllipseDifferencePercent As Double = ((beamEllipseFullRadiusHorizontal) / (beamEllipseFullRadiusVertical) - 1) * 100

        Dim displayMBCP As Double = Math.Round(libcore.GlobalVariables.MBCP * libcore.GlobalVariables.CandellaMultiplier, 1)
        Dim displayMaxIntensity As Double = Math.Round(MBCP * GlobalVariables.CandellaMultiplier, 0)
        ' Cell (0,0) was set to CBCP before flux scaling, so this is CBCP multiplied by the
        ' scaling factor and then by the candela multiplier.
        Dim displayCenterIntensity As Double = Math.Round(intDistrCgCentered(0, 0) * GlobalVariables.CandellaMultiplier, 0)

        'Find the declared beam angle
        Dim declaredbeamAngle As String = calculations.getDeclaredAngle(beamEllipseDifferencePercent, beamEllipseFullRadiusHorizontal, beamEllipseFullRadiusVertical)
        'Find the beam lumens
        Dim declaredbeamLumens As Double = calculations.getBeamLumens(beamAxisBelow10) * GlobalVariables.CandellaMultiplier

        'Declare field axis values
        Dim fieldCentroidAzimuth As Double = fieldAxisESH(0)
        Dim fieldCentroidElevation As Double = fieldAxisESH(1)
        Dim fieldShortAxis As Double = Math.Max(fieldAxisESH(2), fieldAxisESH(3))
        Dim fieldLongAxis As Double = Math.Min(fieldAxisESH(2), fieldAxisESH(3))
        Dim fieldRotationAngle As Double = fieldAxisESH(4)
        ' The field ellipse is derived exactly as the beam one above, from the 10 table.
        Dim fieldEllipseFullRadiusHorizontal As Double = fieldShortAxis * 2
        Dim fieldEllipseFullRadiusVertical As Double = fieldLongAxis * 2
        Dim fieldEllipseDifferencePercent As Double = ((fieldEllipseFullRadiusHorizontal) / (fieldEllipseFullRadiusVertical) - 1) * 100

        Dim displayFieldMBCP As Double = Math.Round(libcore.GlobalVariables.MBCP * libcore.GlobalVariables.CandellaMultiplier, 1)
        Dim displayFieldMaxIntensity As Double = Math.Round(MBCP * GlobalVariables.CandellaMultiplier, 0)
        ' These field display values repeat the beam computations because they read the same MBCP
        ' and centred table.
        Dim displayFieldCenterIntensity As Double = Math.Round(intDistrCgCentered(0, 0) * GlobalVariables.CandellaMultiplier, 0)

        'Find the declared field angle
        Dim declaredfieldAngle As String = calculations.getDeclaredAngle(fieldEllipseDifferencePercent, fieldEllipseFullRadiusHorizontal, fieldEllipseFullRadiusVertical)
        'Find the field lumens
        Dim declaredfieldLumens As Double = calculations.getFieldLumens(fieldAxisBelow50) * GlobalVariables.CandellaMultiplier

        ' The labels are filled only after every value above has been computed.
        With form_BeamAndFieldAngles
            'Display beam axis values in the beam axis tab
            .lbl_CentroidAzimuthValue.Text = Math.Round(GlobalVariables.LocationOfCBCP(0), 1).ToString() + "°"
            ' The centroid labels show the stored, uncentred peak location, not the ellipse
            ' centroids computed above.
            .lbl_CentroidElevationValue.Text = Math.Round(GlobalVariables.LocationOfCBCP(1), 1).ToString() + "°"
            ' This label shows the stored CBCP with the candela multiplier but without flux scaling.
            .lbl_CentreBeamIntensityValue.Text = Math.Round(GlobalVariables.CBCP * GlobalVariables.CandellaMultiplier, 0).ToString() + " cd"
            ' The larger half-axis and its doubled value go to the long-axis label, and the
            ' smaller ones go to the short-axis label.
            .lbl_BeamEllipseLongAxisValue.Text = Math.Round(beamShortAxis, 1).ToString() + "° (Full: " + Math.Round(beamEllipseFullRadiusHorizontal, 1).ToString() + "°)"
            .lbl_BeamEllipseShortAxisValue.Text = Math.Round(beamLongAxis, 1).ToString() + "° (Full: " + Math.Round(beamEllipseFullRadiusVertical, 1).ToString() + "°)"
            .lbl_BeamAxisLengthDifferenceValue.Text = Math.Round(beamEllipseDifferencePercent, 1).ToString() + " %"
            .lbl_DeclaredBeamAngleValue.Text = declaredbeamAngle.ToString()
            ' Lumens are rounded to whole numbers, while angles are shown to one decimal.
            .lbl_BeamLumenValue.Text = Math.Round(declaredbeamLumens, 0).ToString() + " lm"
            .lbl_FieldEllipseLongAxisValue.Text = Math.Round(fieldShortAxis, 1).ToString() + "° (Full: " + Math.Round(fieldEllipseFullRadiusHorizontal, 1).ToString() + "°)"
            .lbl_FieldEllipseShortAxisValue.Text = Math.Round(fieldLongAxis, 1).ToString() + "° (Full: " + Math.Round(fieldEllipseFullRadiusVertical, 1).ToString() + "°)"
            .lbl_FieldAxisLengthDifferenceValue.Text = Math.Round(fieldEllipseDifferencePercent, 1).ToString() + " %"
            .lbl_DeclaredFieldAngleValue.Text = declaredfieldAngle.ToString()
            .lbl_FieldLumenValue.Text = Math.Round(declaredfieldLumens, 0).ToString() + " lm"

        End With

        'Dispose the used classes
        beamAngleCalc.Dispose()
        ' Disposal happens only after every table and value has been read. An exception above
        ' skips these calls.
        centroid.Dispose()
        axis.Dispose()
        calculations.Dispose()
        tiltCalc.Dispose()
        rotateCalc.Dispose()
        xyzCalc.Dispose()
        dc.Dispose()

    End Sub

End Class
