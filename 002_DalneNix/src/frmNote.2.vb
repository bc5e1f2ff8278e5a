Imports BCServer.PublicClass
Imports BCServer.clsSharedXML
Imports DalneNix.modCommon

Partial Public Class frmNote
    Inherits DalneNix.FormEx


End Class
