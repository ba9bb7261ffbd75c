' Holds a ship's name, VTL and cost as three plain read/write properties, with no check on any
' value stored.
Namespace MyAstrogator
Public Class Starship
    Private pName As String
    Private pVTL As Integer
    ''' <summary>
    ''' Cost takes any integer, so a zero or negative cost is kept as given.
    ''' </summary>
    Private pCost As Integer
    Public Property Name() As String
        Get
            Return pName
        End Get
        Set(ByVal value As String)
            pName = value
        End Set
    End Property
    Public Property VTL() As Integer
        Get
            Return pVTL
        End Get
        Set(ByVal value As Integer)
            pVTL = value
        End Set
    End Property
    Public Property Cost() As Integer
        Get
            Return pCost
        End Get
        Set(ByVal value As Integer)
            pCost = value
        End Set
    End Property
End Class
End Namespace
