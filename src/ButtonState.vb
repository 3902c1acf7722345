''' <summary>
''' Drawing state of the project's own painted controls. It shadows
''' System.Windows.Forms.ButtonState inside this namespace.
''' </summary>
Public Enum ButtonState
    Normal
    Active
    Disabled
    Selected
End Enum
