''' <summary>
''' The outcome of a SumUp payment. A response starts as BadRequest and becomes Success only when
''' the checkout is paid.
''' </summary>
Public Enum SumUpResponseEnum
    BadRequest = 0
    Success = 1
End Enum
