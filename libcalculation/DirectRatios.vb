''' <summary>
''' EULUMDAT direct ratios by the CIE 52 zonal method: the shares of the downward flux within the
''' cones of 41.4°, 60°, 75.5° and 90° around nadir (a quarter, half, three quarters and all of the
''' lower hemisphere's solid angle) are weighted with tabulated factors for each room index and
''' spacing to height ratio. All members are Shared: set the inputs, then read DRR.
''' </summary>
Public Class DirectRatios

    ''' <summary>
    ''' Lumens in the 10° zones 0-10, 10-20, … 170-180; only the nine downward zones are read.
    ''' </summary>
    Public Shared Property ZonalLumens As Double()
    ''' <summary>
    ''' Flux of the lower hemisphere; the ratios are shares of it.
    ''' </summary>
    Public Shared Property DownlightFlux As Double
    ''' <summary>
    ''' Luminaire flux as the caller hands it over; the direct ratios refer to the downward flux
    ''' only, so it does not enter them.
    ''' </summary>
    Public Shared Property TotalFlux As Double
    ''' <summary>
    ''' "1.00", "1.25" or "1.50", the items of the form's SHR box; any other text reads as 1.50.
    ''' </summary>
    Public Shared Property SHR As String

    ''' <summary>
    ''' Factors × 1000 per SHR (1.00, 1.25, 1.50), per cone (41.4°, 60°, 75.5°, 90°) and per room
    ''' index (0.60, 0.80, 1.00, 1.25, 1.50, 2.00, 2.50, 3.00, 4.00, 5.00). For each room index the
    ''' four factors add up to 1000, so a flux wholly inside the 41.4° cone gives 1.
    ''' </summary>
    Private Shared ReadOnly Factors As Double()()() = {
        New Double()() {
            New Double() {943, 752, 636, 510, 429, 354, 286, 258, 236, 231},
            New Double() {-317, -33, 121, 238, 275, 248, 190, 118, -6, -99},
            New Double() {481, 372, 310, 282, 309, 363, 416, 463, 512, 518},
            New Double() {-107, -91, -67, -30, -13, 35, 108, 161, 258, 350}},
        New Double()() {
            New Double() {967, 808, 695, 565, 476, 386, 307, 273, 243, 234},
            New Double() {-336, -82, 73, 200, 249, 243, 201, 137, 18, -73},
            New Double() {451, 339, 280, 255, 278, 331, 384, 432, 485, 497},
            New Double() {-82, -65, -48, -20, -3, 40, 108, 158, 254, 342}},
        New Double()() {
            New Double() {983, 851, 744, 614, 521, 418, 329, 289, 252, 239},
            New Double() {-348, -122, 31, 163, 220, 231, 203, 149, 39, -48},
            New Double() {430, 315, 256, 233, 253, 304, 356, 404, 460, 476},
            New Double() {-65, -44, -31, -10, 6, 47, 112, 158, 249, 333}}}

    ''' <summary>
    ''' The ten direct ratios, for room indices 0.60 to 5.00.
    ''' </summary>
    Public Shared ReadOnly Property DRR As Double()
        Get
            Dim f()() As Double = Factors(If(SHR = "1.00", 0, If(SHR = "1.25", 1, 2)))
            Dim cone() As Double = {41.4, 60, 75.5, 90}.Select(Function(a) coneFlux(a) / DownlightFlux).ToArray()
            Return Enumerable.Range(0, 10).Select(Function(k) Enumerable.Range(0, 4).Sum(Function(n) f(n)(k) * cone(n)) / 1000).ToArray()
        End Get
    End Property

    ''' <summary>
    ''' Lumens inside the cone of the given half angle: whole zones plus the part of the cut zone,
    ''' taken in proportion to solid angle. Example: 41.4° takes (cos 40° - cos 41.4°) / (cos 40° -
    ''' cos 50°), about 12 %, of the 40-50 zone.
    ''' </summary>
    Private Shared Function coneFlux(angle As Double) As Double
        Dim z As Integer = Math.Floor(angle / 10)
        Dim cos1 As Double = Math.Cos(z * Math.PI / 18)
        Return ZonalLumens.Take(z).Sum() + ZonalLumens(z) * (cos1 - Math.Cos(angle * Math.PI / 180)) / (cos1 - Math.Cos((z + 1) * Math.PI / 18))
    End Function

End Class
