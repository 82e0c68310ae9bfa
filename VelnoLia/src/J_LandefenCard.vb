Imports VelnoLia.JLib
Imports System.Runtime.InteropServices 'Dllimport

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer container for components; Dispose checks it for Nothing before releasing it, so a
    ''' form that holds no such components still closes without error.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Windows Form Designer에 필요합니다.
    'Windows Form Designer를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running the base Form cleanup in Finally guarantees the window and its controls are
            ' released even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fields declared with Dim at class level are Private and start at default values: Nothing for
    ''' String, 0 for Integer and False for Boolean, so code that reads them before assignment sees
    ''' those defaults.
    ''' </summary>
    Dim nFileNum As Integer
    Dim nIndex As Integer
    Dim msg As String
    Dim identity As String
    Dim strsearchname As String
    Dim cnt As String
    ''' <summary>
    ''' Visual Basic names are case-insensitive and class members take precedence over module
    ''' members, so inside this class Today refers to this String field, not the current date.
    ''' </summary>
    Dim TODAY As String
    Dim basetime As String
    Dim nowcnt As String
    Dim sAccountID As String
    Dim sAccountPW As String
    Dim sAccountName As String
    Dim sAccountBirth As String
    Dim grcodeck As String
    Dim rbCate As String

    Dim rbCate카드 As String
    Dim TempFileName As String
    Dim CompanyLink As String
    Dim CodeDropList As String
    Dim isZoom As String
    Dim Sel카드사 As Integer
    Dim fp유틸 As fp유틸
    Dim fp유틸Sub As fp유틸
    Dim 설치폴더 As String
    Dim 프로그램폴더 As String
    Dim 로딩완료 As Boolean
    Dim 주기적실행 As Integer
    Dim 카드사검색 As String
    Dim 여신검색 As String
    Dim 로딩시간 As String
    Dim 기간조회카운트 As Integer
    ''' <summary>
    ''' This is the only field visible outside the class, so other code can set it directly; it
    ''' remains False until something assigns it.
    ''' </summary>
    Public is엑셀헤더표시 As Boolean

End Class
