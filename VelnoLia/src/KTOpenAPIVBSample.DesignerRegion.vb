Imports System
Imports System.net
Imports System.web
Imports System.Data.SqlClient
Imports System.Management
Imports System.Web.Mail
Imports DrNet.FileTransferHTTP
Imports System.NET.Sockets
Imports System.Windows.Forms

Partial Public Class KTOpenAPIVBSample

    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region


End Class
