' Imports DevExpress printing and System.Drawing for RptMaster, aliasing PrintingSystemUtils as
' dxPSU.
Imports DevExpress.XtraPrinting
Imports dxPSU = DevExpress.XtraPrintingLinks.PrintingSystemUtils
Imports System.Drawing
Imports System.Drawing.Drawing2D


Public Class RptMaster

#Region "Form Load"
  
#End Region

End Class
