Imports System.Data.OleDb
Imports Torvalor.ACCESS
Imports Bunifu
Imports System.Drawing.Drawing2D
Imports Torvalor.UniversalForms.TelasFormasFarma
Imports Torvalor.Produto.ACCESS
Imports Torvalor.RenletecRelatorios
Imports Torvalor.UniversalForms
Imports Torvalor.RenletecRelatorios.VendasOuFacturas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmTelaDeNC
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents contentorCabecalho As Panel
    Friend WithEvents legendaActividade As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents legendaNumeroFactura As Label
    Friend WithEvents legendaNomeCliente As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel35 As ToolStripStatusLabel

    ' utilizada no segundo clique

    ' ser na hora de cancelar, e implica em devolver as pecas q foram requisitadas ft aceitadas
    'pelo produto em alguma ST
    ' ao seu destino ou sua origem

End Class
