Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' A user's rights on one screen of one module within one HoCode.
    ''' </summary>
    Public Class UserRightsDto
        Public Property Add As Boolean
        Public Property Edit As Boolean
        Public Property Delete As Boolean
    End Class

End Namespace
