' Stand-in for the Jet SQL function now(), which SQLite lacks (guestbookwrite.aspx.vb's INSERT
' calls it). Mono.Data.Sqlite registers this class by itself when the first connection opens.
Imports Mono.Data.Sqlite

<SqliteFunction(Name:="now", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class JetNow
    Inherits SqliteFunction

    Public Overrides Function Invoke(args As Object()) As Object
        Return DateTime.Now
    End Function
End Class
