Partial Class frmMCaricoScarico
    Inherits nsEcoSystem.frmModelloMod

End Class
