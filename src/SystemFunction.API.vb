Imports System.IO.StreamReader
Imports System.IO.StreamWriter

''' <summary>
''' This is the same module as the Partial Module SystemFunction in SystemFunction.vb.
''' </summary>
Module SystemFunction
    '///////////////////////////
    '///////////////////////////
#Region "API"


#End Region
End Module
