''' <summary>
''' Contract for a summary display: an implementer recalculates through RefreshCalcs and exposes one
''' Label for each carbon category total.
''' </summary>
Public Interface SummaryInterface

    Sub RefreshCalcs()

    ''' <summary>
    ''' Read-only, so callers may change a label's text but cannot replace the control itself.
    ''' </summary>
    ReadOnly Property LandBasedCarbonLabel() As Label
    ReadOnly Property CarbonInProductLabel() As Label
    ReadOnly Property ManTotalLabel() As Label
    ReadOnly Property FiberTotalLabel() As Label
    ReadOnly Property OtherTotalLabel() As Label
    ReadOnly Property ElectricityTotalLabel() As Label
    ReadOnly Property TransTotalLabel() As Label
    ReadOnly Property ProdUseTotalLabel() As Label
    ReadOnly Property EOLTotalLabel() As Label
    ReadOnly Property AvoidedTotalLabel() As Label

End Interface
