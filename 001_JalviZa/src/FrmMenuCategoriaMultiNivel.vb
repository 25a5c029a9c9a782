''' <summary>
''' The product categories in two or three levels: 014's MenuTodaCategoriaN3, whose footer
''' rodapeNivelDeCategorias holds the depth that ModuloProduto sets as rodapeNivel.
''' </summary>
Public Class FrmMenuCategoriaMultiNivel
    Inherits Torvalor.UniversalForms.MenuTodaCategoriaN3

    Public ReadOnly Property rodapeNivel As ToolStripStatusLabel
        Get
            Return rodapeNivelDeCategorias
        End Get
    End Property
End Class
