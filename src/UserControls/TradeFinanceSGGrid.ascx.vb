''' <summary>
''' Lists pending applications from the SGApplication table, with SGStatus setting and reading the
''' base class's comma-separated status filter kept in ViewState.
''' </summary>
Public Class UserControls_TradeFinanceSGGrid
    Inherits PendingGrid

    Public Sub New()
        MyBase.New("SGApplication")
    End Sub

    Public Property SGStatus() As String
        Get
            Return Status
        End Get
        Set(ByVal value As String)
            Status = value
        End Set
    End Property

End Class
