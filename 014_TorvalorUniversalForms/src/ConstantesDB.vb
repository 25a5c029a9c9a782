Imports System.Net.Mail
Imports System.Security.Cryptography
Partial Public Class ConstantesDB
    Inherits ConstantesFiltros

End Class
