' Declares a Web API controller type by inheriting ApiController.
Imports System.Web.Http

Namespace API
Public Class PreMariaController
    Inherits ApiController

End Class
End Namespace
