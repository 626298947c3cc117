''' <summary>
''' Four states, None, Over, Down and Block, stored as Byte values 0 to 3.
''' </summary>
Friend Enum MouseState As Byte
    None = 0
    Over = 1
    Down = 2
    Block = 3
End Enum
