Imports System.Data.SQLite

''' <summary>
''' SQL Server's getdate() for SQLite: MSistema's given SQL stores dat_ctr_inclusao with getdate().
''' Registered once by MSistema.
''' </summary>
<SQLiteFunction(Name:="getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class SqlGetDate
    Inherits SQLiteFunction

    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Return DateTime.Now
    End Function

End Class
