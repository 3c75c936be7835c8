''' <summary>A control that re-reads its state each time the main view navigates to it.</summary>
Public Interface IStatusRefreshable
    Sub VisualizzaStato()
End Interface
