''' <summary>
''' Enums naming a switch's two sides, a mouse interaction state and a bar orientation.
''' </summary>
Public Enum SwitchState
    Left
    Right
End Enum

Public Enum MouseState
    Normal
    Hover
    Pressed
End Enum

Public Enum BarOrientation
    Horizontal
    Vertical
End Enum
