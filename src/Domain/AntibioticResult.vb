Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>One antibiotic's row of the sensitivity grid: MIC, S/R/MS and zone for organisms 1-4.</summary>
    Public Class AntibioticResult
        ''' <summary>
        ''' The save writes these into culture_sensitivity in the order code, MIC1-4, SENSI1-5,
        ''' ZONE1-4.
        ''' </summary>
        Public Property AntibioCode As String
        Public Property AntiTaken As Char
        Public Property MIC1 As String
        Public Property MIC2 As String
        Public Property MIC3 As String
        Public Property MIC4 As String
        Public Property SENSI1 As String
        Public Property SENSI2 As String
        Public Property SENSI3 As String
        Public Property SENSI4 As String
        Public Property SENSI5 As String
        ''' <summary>
        ''' Zones are Integer, so a zone left empty is stored as 0, not NULL.
        ''' </summary>
        Public Property ZONE1 As Integer
        Public Property ZONE2 As Integer
        Public Property ZONE3 As Integer
        Public Property ZONE4 As Integer
        Public Property Saved As Boolean
        ''' <summary>
        ''' Remove alone decides whether the save writes the row; the save does not read Saved or
        ''' AntiTaken.
        ''' </summary>
        Public Property Remove As Boolean
    End Class

End Namespace
