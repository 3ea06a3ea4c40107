' The class that ASP.NET makes from Global.asax at run time, which the designer files name.
Namespace ASP
    Public Class global_asax
        Inherits [Global]
    End Class
End Namespace
