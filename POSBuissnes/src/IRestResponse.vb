' Declares one member that returns a response's content as a String.
Imports System.Net.Http

Interface IRestResponse
    Function Content() As String
End Interface
