Partial Class frmInicio
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnParametros As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcParametros As Janus.Windows.Ribbon.DropDownCommand

    Friend WithEvents tsmParametros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnVisorAccesosDiarios As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents tsmVisorAccesosDiario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbopcVisorAccesosDiario As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents btnControlAforo As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents tsmControlAforo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbopcControlAforo As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents tsmLocalizacion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbopcLocalizacion As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents btnLocalizacion As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents SeparatorCommand11 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picAyudaOnline As System.Windows.Forms.PictureBox
    Friend WithEvents ContainerControlCommand1 As Janus.Windows.Ribbon.ContainerControlCommand
    Friend WithEvents btnConvertirSQL As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcConvertirSqlServer As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents RibbonGroup4 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnInfPersonal As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnInfTarjetas As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnInfGrupos As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcInfPersonal As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcInfTarjetas As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents RibbonGroup5 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnInfRecintos As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnInfNiveles As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents RibbonGroup6 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnInfAutorizaciones As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnInfFichajes As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcInfGrupos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcInfRecintos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcInfNiveles As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcInfAutorizaciones As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcInfFichajes As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents ButtonCommand1 As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbtCopiasSeguridad As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnCrearCopia As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnRestaurarCopia As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents tsmTraspasarSQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCrearCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRestaurarCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbopcCrearCopia As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcRestaurarCopia As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents tsmListadoPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmListadoTarjetas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmListadoGrupos As System.Windows.Forms.ToolStripMenuItem
End Class
