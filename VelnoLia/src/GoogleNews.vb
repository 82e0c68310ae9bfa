Option Strict Off
Option Explicit On
Imports System.Xml


Public Class GoogleNews
    ''' <summary>
    ''' Holds the link of the item of each title node from the third onward, so entry k pairs with description
    ''' node k+2 and with the label numbered k+1.
    ''' </summary>
    Dim NewsArray As New ArrayList
    Public Sub New()
        MyBase.New()

        'The Me.InitializeComponent call is required for Windows Forms designer support.
        InitializeComponent()

    End Sub

    Private Sub GoogleNews_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only account number 8 gets the feed and its labels; for any other account the form stays
        ' empty.
        If CurrentClass.계정번호 = 8 Then
            Dim xml As New XmlDocument
            ' XmlDocument.Load fetches and parses the feed synchronously, so the form waits on the
            ' network before it appears.
            Try
                xml.Load("http://news.google.com/news?hl=ko&ned=us&ie=UTF-8&oe=UTF-8&output=rss&num=15&q=로지스틱")
            Catch ex As Exception
                Exit Sub
            End Try

            Dim Labels() As Windows.Forms.Label
            Dim TitleList As System.Xml.XmlNodeList = xml.GetElementsByTagName("title")
            Dim NewsList As System.Xml.XmlNodeList = xml.GetElementsByTagName("description")

            Dim i As Integer
            For i = 2 To NewsList.Count - 1
                NewsArray.Add(TitleList(i).ParentNode("link").InnerText)
            Next

            ' One label per title and description pair beyond the first two, e.g. 17 of each give
            ' labels 0 to 14.
            ReDim Labels(Math.Min(CInt(TitleList.Count), NewsList.Count) - 2 - 1)
            Dim j As Integer
            For j = 0 To Labels.Length - 1
                Labels(j) = New Windows.Forms.Label
                ' Labels are stacked 30 pixels apart: label 3 sits at y = 90.
                Labels(j).Location = New System.Drawing.Point(0, j * 30)
                Labels(j).Size = New System.Drawing.Size(400, 20)
                Labels(j).Name = "Label" & j.ToString


                Labels(j).TabIndex = j
                ' At most the first 14 characters of the description are shown.
                Labels(j).Text = (j + 1).ToString & ":" & util.drLEFT(NewsList(j + 2).InnerText, 14) & "....."
                Me.Controls.Add(Labels(j))
                AddHandler Labels(j).MouseClick, AddressOf Label_Click
            Next
        End If

    End Sub

    ''' <summary>
    ''' Handles also wires this handler to clicks on the form itself, besides the per-label
    ''' AddHandler.
    ''' </summary>
    Private Sub Label_Click(ByVal sender As Object, ByVal ee As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        If CurrentClass.계정번호 <> 8 Then
            '아이디 체크 
        Else
            MessageBox.Show("크린토피아로 활시위를 끊지 마십시오^^; 리딩대학교의 철학을 구시대의 유물.. 즉 고리타분한것과 싸우다 지친 자유주의자들의 도피처이기때문이다. 나에게 'MSDI'블로그가 있다는것이 현재 크립토피아의 지원을 못하자 소원해진 듯 させますよね。")

            ' Takes the label text before the first colon, cuts it at the first dot, and parses that piece
            ' as an integer; Convert.ToInt32 throws if the piece is not numeric.
            Dim lbl As Windows.Forms.Label = TryCast(sender, Windows.Forms.Label)
            If lbl Is Nothing Then Exit Sub
            Dim str As String = lbl.Text
            Dim ival As Integer
            Dim ColonSplit(), DotSplit() As String
            ColonSplit = str.Split(":"c)
            Dim lnk As String = ColonSplit(0)
            DotSplit = lnk.Split("."c)
            ival = Convert.ToInt32(DotSplit(0))

            Dim target As Uri = Nothing
            ' The parsed value is treated as 1-based, and only an absolute http or https address
            ' is opened.
            If Uri.TryCreate(Convert.ToString(NewsArray(ival - 1)), UriKind.Absolute, target) AndAlso _
               (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(target.AbsoluteUri)
            End If
        End If
    End Sub
End Class
