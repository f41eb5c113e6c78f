Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One option line of a feedback form (PF_FBFORMDETL); Order is its FBORDER.</summary>
    Public Class FeedBackFormDetlDto
        Public Property FormSlNo As Long
        Public Property OptionSlNo As Long
        Public Property OptionStatus As Boolean
        Public Property UserCode As String
        Public Property GroupID As Long
        Public Property SubGroupID As Long
        Public Property Order As Long
    End Class
End Namespace
