' Declares an empty public class that imports POSBuissnes.
Imports POSBuissnes
Public Class clsBranch

#Region ""



#End Region

End Class
