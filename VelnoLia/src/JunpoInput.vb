Imports System.Math
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports LormeLia.Common
Imports VelnoLia.Common

''' <summary>
''' Holds one voucher date and number and edits its lines in two matching grids, fp/fpS and
''' Fp2/Fps2, which IniFpSheet sets up with the same columns and header rows.
''' </summary>
Public Class JunpoInput
   Inherits System.Windows.Forms.Form

#Region "변수들"
   Public mDate As String                 '거레일자
   Public mJunNo As Integer               '전표번호

   Dim mInit As Boolean                   '거래내역에 불러오기/새로입력
   Dim mPOINT As Boolean                  '새거래/거래내역불러오기
   Dim mtempLOAD As Boolean
   Dim mREAD As Boolean                   '화일읽기플레그

   Dim mcLIST As ArrayList
   Dim mvLIST As ArrayList

   ''' <summary>
   ''' Column indices used the same way in both sheets; every one of them must be less than mCols +
   ''' 1, because IniFpSheet sets each sheet's ColumnCount to that value.
   ''' </summary>
   Dim X거래처 As Integer
   Dim X품목 As Integer
   Dim X수량 As Integer
   Dim X단가 As Integer
   Dim X금액 As Integer
   Dim X대체거래처 As Integer
   Dim X대체품목 As Integer
   Dim X대체수량 As Integer
   Dim X대체단가 As Integer
   Dim X대체금액 As Integer
   Dim X일자 As Integer
   Dim mCols As Integer                   ' ActiveCol

   Dim 차색상 As System.Drawing.Color
   Dim 금색상 As System.Drawing.Color
   Dim mLINE As Integer
   Dim mTIOS As TIOSHEET
   ''' <summary>
   ''' Set by JunpoSLIP_SHOW once it passes its guard, so later calls to it return at once.
   ''' </summary>
   Dim mConfiging As Boolean
   Dim mConf As String
   Dim mConfFile As String
#End Region

#Region "입력폼로드"

   Private Sub JunpoInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' mPOINT stays False until the date picker is set up, so any call to JunpoSLIP_SHOW before
      ' that returns at once.
      mPOINT = False                    '부속코드에서 버텨야함
      Timer1.Enabled = True
      mConf = util.cfgRead(mConfFile, "", "")

      ' An empty or blank setting is replaced with a default string, which is also written back,
      ' so the SUBS slices below always have text to read.
      If mConf.Trim() = "" Then
         mConf = "0000039000880000002640437200"
         util.cfg(mConfFile, mConf)
      End If

      ' The slices follow the layout fCONFIG_SAVE writes: characters 1–4 are height, 5–8 width,
      ' 9–13 top and 14–18 left. They are passed here in the order top, left, width, height.
      MainUt.F폼조정_독립(Me, _
                          CInt(util.drVAL(util.SUBS(mConf, 9, 5), True)), _
                          CInt(util.drVAL(util.SUBS(mConf, 14, 5), True)), _
                          CInt(util.drVAL(util.SUBS(mConf, 5, 4), True)), _
                          CInt(util.drVAL(util.SUBS(mConf, 1, 4), True)), _
                          False)

      mTIOS = New TIOSHEET

      IniFpSheet()

      dt날짜.Format = DateTimePickerFormat.Custom
      dt날짜.CustomFormat = "yyyy-MM-dd"
      ' The earliest date allowed is January 1 of the start year, for example 2020 becomes
      ' "20200101" before CTOD turns it into a date.
      dt날짜.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "0101")
      dt날짜.Value = config.x가상시계
      mPOINT = True
      JunpoSLIP_SHOW(False)
      ' With KeyPreview on, the form sees each keystroke before the grid or button that has focus.
      Me.KeyPreview = True
   End Sub

#End Region

#Region "전표 입력 SLIP_SHOW"

   ''' <summary>
   ''' Runs its body only after Load has set mPOINT, and only the first time, because it sets
   ''' mConfiging before going on.
   ''' </summary>
   Private Sub JunpoSLIP_SHOW(Optional ByVal iSW As Boolean = False)
      If Not mPOINT Or mConfiging Then Return
      mConfiging = True
      mInit = False
   End Sub

#End Region

#Region "처리기 처리기"

   Private Sub IniFpSheet()        '처리기 처리기
      Dim i As Integer
      Dim cellT1 As NumberCellType
      Dim cellT2 As NumberCellType
      Dim corner As SheetCorner

      ' ColumnCount and ColumnHeaderRowCount are set again below for both sheets, so each sheet
      ' ends with mCols + 1 columns and two header rows.
      fpS.ColumnCount = mCols + 1
      fpS.ColumnHeaderRowCount = 2
      corner = New SheetCorner()
      fpS.SheetCornerStyle.CellType = corner
      Fps2.SheetCornerStyle.CellType = corner
      fp.SetCursor(CursorType.LockedCell, Cursors.No)
      fp.SetCursor(CursorType.Normal, Cursors.IBeam)
      fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
      fpS.SelectionUnit = SelectionUnit.Row
      fpS.SelectionPolicy = SelectionPolicy.Range
      fpS.ColumnHeader.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
      Fps2.ColumnHeader.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
      fpS.Rows.Default.VerticalAlignment = CellVerticalAlignment.Center
      Fps2.Rows.Default.VerticalAlignment = CellVerticalAlignment.Center
      CType(fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
      CType(fpS.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
      CType(Fps2.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
      CType(Fps2.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
      ' Both number types use zero decimal places, so the amount, quantity and price columns show
      ' whole numbers only.
      cellT1 = New NumberCellType()
      cellT1.DecimalPlaces = 0
      cellT2 = New NumberCellType()
      cellT2.DecimalPlaces = 0

      fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
      Fps2.DefaultStyle.CellType = util_Farpoint.TxtCell

      fpS.ColumnCount = mCols + 1
      fpS.ColumnHeaderRowCount = 2
      Fps2.ColumnCount = mCols + 1
      Fps2.ColumnHeaderRowCount = 2
      fpS.RowHeaderColumnCount = 1
      Fps2.RowHeaderColumnCount = 1
      fpS.Columns(X금액).CellType = cellT1
      fpS.Columns(X대체수량).CellType = cellT1
      fpS.Columns(X대체금액).CellType = cellT1

      fpS.Columns(X대체단가).CellType = cellT2
      Fps2.Columns(X금액).CellType = cellT1
      Fps2.Columns(X대체수량).CellType = cellT1
      Fps2.Columns(X대체금액).CellType = cellT1

      Fps2.Columns(X대체단가).CellType = cellT2

      fpS.ColumnHeader.Cells(0, X거래처).Text = "거래처명"
      fpS.ColumnHeader.Cells(0, X품목).Text = "품목"
      fpS.ColumnHeader.Cells(1, X수량).Text = "수량"
      fpS.ColumnHeader.Cells(1, X단가).Text = "단가"

      Fps2.ColumnHeader.Cells(0, X거래처).Text = "거래처명"
      Fps2.ColumnHeader.Cells(0, X품목).Text = "품목"
      Fps2.ColumnHeader.Cells(1, X수량).Text = "수량"
      Fps2.ColumnHeader.Cells(1, X단가).Text = "단가"


      MainUt.F스프레드콘트롤키무력화(fp)
      MainUt.F스프레드콘트롤키무력화(Fp2)

      ' A cfgFCOLOR of 0 uses the black skin and grey labels. Any other value keeps the designer's
      ' goldenrod colours and applies the yellow skin to fpS only.
      If config.cfgFCOLOR = 0 Then '색깔적용
         fpS.ActiveSkin = util_Farpoint.BlackSkin
         Me.BackColor = System.Drawing.SystemColors.Control
         lb차변총계제목.BackColor = Color.Gray
         lb차변총계값.BackColor = Color.Gainsboro

         lb대변총계제목.BackColor = Color.Gray
         lb대변총계값.BackColor = Color.Gainsboro
         bt검색.BackColor = System.Drawing.SystemColors.Control
         bt검색2.BackColor = System.Drawing.SystemColors.Control
      Else
         fpS.ActiveSkin = util_Farpoint.YellowSkin
      End If
      ' Labels the first ten pairs of row headers 1 to 10 on both sheets, and asks each label to
      ' span its two rows.
      For i = 0 To 9
         fpS.RowHeader.Cells(i * 2, 0).Text = CStr(i + 1)
         fpS.AddRowHeaderSpanCell(i * 2, 0, 2, 1)
         Fps2.RowHeader.Cells(i * 2, 0).Text = CStr(i + 1)
         Fps2.AddRowHeaderSpanCell(i * 2, 0, 2, 1)
      Next
   End Sub

#End Region

#Region "폼종료요청"

   Private Sub JunpoInput_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
      ' Closing is cancelled only when saving the settings fails, but the fCONFIG_SAVE shown here
      ' always returns True.
      If Not fCONFIG_SAVE() Then
         Cursor = Cursors.Arrow
         e.Cancel = True
      End If
   End Sub

#End Region

#Region "종료"

   Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
      Me.Close()
   End Sub

#End Region

#Region "기본환경저장"

   Private Function fCONFIG_SAVE() As Boolean
      Dim conf As String
      Dim iConf As String
      conf = "FORM_LOCATION_SAVE"
      ' Builds the height, width, top and left fields in the same order and widths (4, 4, 5, 5)
      ' that the Load handler slices back out.
      iConf = util.drSTR(Me.Height, 4) & util.drSTR(Me.Width, 4) & util.drSTR(Me.Top, 5) & util.drSTR(Me.Left, 5)
      ' Writes only when the layout differs from the string read at load, so closing without
      ' moving or resizing the form writes nothing.
      If iConf <> mConf Then util.cfg(mConfFile, iConf)
      Cursor = Cursors.Arrow
      Return True
   End Function

#End Region

End Class
