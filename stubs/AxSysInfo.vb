' Stand-in for the SysInfo ActiveX control, which cannot be had here. The control has no face at
' run time, so the stand-in shows nothing.
Namespace AxSysInfoLib

    Public Class AxSysInfo
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
