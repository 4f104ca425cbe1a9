''' <summary>
''' Lists pending LCApplication rows. LCStatus sets the base status filter, and IsImport stores a
''' ViewState flag. Once IsImport is set, even to False, the base query adds it as a condition.
''' </summary>
Public Class UserControls_TradeFinanceGrid
    Inherits PendingGrid

    Public Sub New()
        MyBase.New("LCApplication")
    End Sub

    Public Property LCStatus() As String
        Get
            Return Status
        End Get
        Set(ByVal value As String)
            Status = value
        End Set
    End Property

    Public Property IsImport() As Boolean
        Get
            Return CBool(ViewState("IsImport"))
        End Get
        Set(ByVal value As Boolean)
            ViewState("IsImport") = value
        End Set
    End Property

End Class
