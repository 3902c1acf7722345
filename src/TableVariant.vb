''' <summary>
''' Selects which of LookupTable's five grids the constructor points Cells at.
''' </summary>
Public Enum TableVariant
    Dynamic_Trader
    BMA
    Industrial
    Culture
    Gaijin
End Enum
