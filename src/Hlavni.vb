Imports ZALNOVIA

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Hlavni
   Inherits System.Windows.Forms.Form

   Private WithEvents LoadFile As ZALNOVIA.LoadFile

   Private components As System.ComponentModel.IContainer

End Class
