' Declares the insert, update, delete and select operations that clsDBInteractionBase implements,
' plus a one-member error enum.
Imports System.Data
Imports EDKB14WS.edokadb.LLBLError
Imports System.Object

Namespace edokadb
Public Interface ICommonDBAccess

    Function Insert() As Boolean
    Function Update() As Boolean
    Function Delete() As Boolean
    Function SelectOne() As DataTable
    Function SelectAll() As DataTable

End Interface

Public Enum LLBLError
    AllOk
End Enum

End Namespace
