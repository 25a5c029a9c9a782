''' <summary>
''' The company form as the first-run setup shows it (ModuloESTADO): F00Empresa1, whose GRAVAR
''' marks the company as configured.
''' </summary>
Public Class F00EmpresaSimplifica
    Inherits F00Empresa1
End Class
