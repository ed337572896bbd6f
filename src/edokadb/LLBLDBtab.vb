Imports System.Data.SqlClient
Imports EDKB14WS.edokadb.LLBLError

Namespace edokadb


End Namespace
