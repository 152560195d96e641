' Stand-in for the DBService ASMX web service that the program's SOAP client
' (allaNia.DBService.DBService) calls. Its web methods are the public methods of this class, one
' file per module area (Service.<area>.vb); Server.vb calls them by name.
Namespace allaNia.DBService
Partial Public Class DBService
End Class
End Namespace
