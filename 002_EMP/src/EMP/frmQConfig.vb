Namespace EMP
''' <summary>
''' The mail-queue settings window that frmMain opens as frmQConfig: frmQMGr (the SMTPQ service's
''' folders, threads and uninstall).
''' </summary>
Public Class frmQConfig
    Inherits frmQMGr
End Class
End Namespace
