Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>An antibiotic given to the patient, with its doze and duration.</summary>
    Public Class Antibiotics
        Public Property AntibioticCode As String
        Public Property AntiTaken As Char
        Public Property Doze As String
        Public Property Duration As String
        Public Property Saved As Boolean
        Public Property Removed As Boolean
    End Class

End Namespace
