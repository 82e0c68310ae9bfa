' Constructs the form; each new instance builds its designer controls through InitializeComponent.
Option Strict Off
Option Explicit On 

Imports System.Threading
Imports System.Math


Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Windows Form 디자이너에서 생성한 코드 "

  

#End Region


End Class
