' Stand-in for the Flash player ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash), a
' renderer that is not rebuilt here. Form2 declares one and never uses it: a plain control.
Namespace Global.AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits System.Windows.Forms.Control
    End Class
End Namespace
