Imports System.Data.SqlClient
Imports System.Net.Mail

Imports dzNet

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

End Class
