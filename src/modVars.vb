' This file is for any variables or codes that were not able to fit into other modules
' Options
Option Strict On
Option Explicit On

' Imports for advanced functions
Imports Microsoft.Win32

Module modVars
    ''' <summary>
    ''' Starts as False until other code sets it.
    ''' </summary>
    Public booInternet As Boolean ' This records whether we have an internet connection

    ' We need a list for the currency names
    Public lstCurr As New List(Of String)
End Module
