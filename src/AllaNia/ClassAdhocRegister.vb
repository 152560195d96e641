' Declares an empty serializable class in the allaNia namespace, with no members.
Imports allaNia.DBService
Namespace allaNia
<Serializable()>
Public Class ClassAdhocRegister
End Class
End Namespace
