''' <summary>
''' The kind of a message exchanged with the serial devices of the sales screen.
''' </summary>
Public Enum MessageType
    Incoming
    Outgoing
    Normal
    Warning
    [Error]
End Enum
