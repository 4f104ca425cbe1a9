''' <summary>
''' Lists pending applications from the BGApplication table, with BGStatus setting and reading the
''' base class's comma-separated status filter kept in ViewState.
''' </summary>
Public Class UserControls_TradeFinanceBGGrid
    Inherits PendingGrid

    Public Sub New()
        MyBase.New("BGApplication")
    End Sub

    Public Property BGStatus() As String
        Get
            Return Status
        End Get
        Set(ByVal value As String)
            Status = value
        End Set
    End Property

End Class
