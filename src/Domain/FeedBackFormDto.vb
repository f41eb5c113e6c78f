Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A feedback form (PF_FBFORM) with the option lines to add to it.</summary>
    Public Class FeedBackFormDto
        Public Property FormSlNo As Long
        Public Property FormName As String
        Public Property FormShortName As String
        Public Property FormStatus As String
        Public Property UserCode As String
        Public Property EditDate As Date
        Public Property OptionsList As List(Of FeedBackFormDetlDto)
    End Class
End Namespace
