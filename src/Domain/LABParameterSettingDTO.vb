Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>A lab's settings: whether its entry screens ask for a worklist and a sample.</summary>
    Public Class LABParameterSettingDTO
        Public Property WorkListRequired As Char
        Public Property SCRequired As Char
    End Class

End Namespace
