' Stand-in join for the zip components as the form designers name them (VelnoLia.CDZipNET, VelnoLia.CDUnZipNET): the same classes as dznet's.
Imports System.ComponentModel

Namespace VelnoLia

    Public Class CDZipNET
        Inherits Global.dznet.CDZipNET

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CDUnZipNET
        Inherits Global.dznet.CDUnZipNET

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
