Imports System.Net.Sockets
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Configuration.ConfigurationSettings


Imports System.Drawing.Printing
Imports BarcodeLib
Imports FarPoint.Win.Spread.Printing

Partial Public Class KTOpenAPIVBSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the AxKTPCBizX1 control from button clicks, one control call per handler. Each
    ''' handler first returns silently unless the shared bLogin flag is True, then checks the text
    ''' boxes it reads, calls one control method, and either fills a DataGridView or turns the
    ''' numeric result into a message box. The combo boxes comboMemoType, comboGrouptype and
    ''' comboAdType supply a type argument as SelectedIndex + 1. Ids pass between handlers through
    ''' the text boxes: creating a group writes textAgSeqno and creating a contact writes
    ''' textAdSeqno, and the edit, delete and get handlers then read those boxes. List calls return
    ''' an array whose elements are cast one by one to the KTPCBizLib interfaces, and successful
    ''' receive-number changes end by calling GetRecvPhoneList.
    ''' </summary>
    Private Sub btnGetCallMemoList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCallMemoList.Click
        Dim vMemoArray As System.Array
        Dim vMemo As KTPCBizLib.IKTDCallMemo
        ' strRow(10) has 11 slots, and indexes 0 to 9 are all rewritten for every memo, so no
        ' value from an earlier memo can carry into a later row.
        Dim strRow(10) As String
        Dim iLoop As Integer
        Dim obj As Object

        ' Before login, every handler in this class leaves at once and shows nothing, so a click
        ' at that point gets no visible response.
        If bLogin = False Then
            Exit Sub
        End If

        ' Convert.ToInt32 below throws FormatException for text that is not a whole number, empty
        ' text included, so these two checks keep empty boxes from reaching it.
        If textCmIndex.TextLength = 0 Then
            MessageBox.Show("콜메모 Index값을 입력해 주세요.")
            Exit Sub
        End If

        If textMemoCount.TextLength = 0 Then
            MessageBox.Show("콜메모 건수를 입력해 주세요.")
            Exit Sub
        End If

        ' The memo type is the combo's zero-based index plus one, so the first item sends 1 and
        ' the third sends 3; with nothing selected SelectedIndex is -1 and 0 is sent. textCmIndex
        ' gives the starting index and textMemoCount the number of memos requested, a box that
        ' btnGetCallMemoCount_Click can fill in.
        obj = AxKTPCBizX1.GetCallMemoList(comboMemoType.SelectedIndex + 1, Convert.ToInt32(textCmIndex.Text), Convert.ToInt32(textMemoCount.Text))
        ' A Nothing result counts as a failed fetch, and the grid keeps its previous rows because
        ' it has not been cleared yet.
        If obj Is Nothing Then
            MessageBox.Show("콜메모 가져오기 실패")
            Exit Sub
        End If

        ' The assignment converts the returned Object to System.Array at run time, and a result
        ' that is not an array raises InvalidCastException here.
        vMemoArray = obj
        If vMemoArray Is Nothing Then
            MessageBox.Show("콜메모 가져오기 실패")
            Exit Sub
        End If

        ' 데이터 그리드 클리어
        dataGridCallMemo.Rows.Clear()

        ' The grid was cleared only after a result arrived, so an empty array leaves it blank
        ' while a failed fetch leaves old rows in place; the loop adds one row per usable element.
        For iLoop = 0 To vMemoArray.Length - 1
            obj = vMemoArray.GetValue(iLoop)
            ' Null slots and non-COM elements are skipped without a message, so the grid can show
            ' fewer rows than the array holds.
            If obj Is Nothing Then
                Continue For
            End If

            If Not obj.GetType().IsCOMObject Then
                Continue For
            End If

            ' TryCast yields Nothing when the COM object does not expose IKTDCallMemo, and such
            ' elements are skipped as well.
            vMemo = TryCast(obj, KTPCBizLib.IKTDCallMemo)
            If Not vMemo Is Nothing Then
                ' Slot order sets column order in the grid: CLDBID, DBID, Caller, CallName,
                ' Callee, MemoGroup, ProgGroup, Memo, IDate, UDate.
                strRow(0) = vMemo.CLDBID
                strRow(1) = vMemo.DBID
                strRow(2) = vMemo.Caller
                strRow(3) = vMemo.CallName
                strRow(4) = vMemo.Callee
                strRow(5) = vMemo.MemoGroup
                strRow(6) = vMemo.ProgGroup
                strRow(7) = vMemo.Memo
                strRow(8) = vMemo.IDate
                strRow(9) = vMemo.UDate

                dataGridCallMemo.Rows.Add(strRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gets the number of memos of the selected type, using the same SelectedIndex + 1 mapping as
    ''' the list handler, and writes it to textMemoCount, so a following list request asks for that
    ''' many memos.
    ''' </summary>
    Private Sub btnGetCallMemoCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCallMemoCount.Click
        Dim iRet As Integer

        If bLogin = False Then
            Exit Sub
        End If

        iRet = AxKTPCBizX1.GetCallMemoCount(comboMemoType.SelectedIndex + 1)
        textMemoCount.Text = Convert.ToString(iRet)
    End Sub

    ''' <summary>
    ''' Creates a group under the parent id in textPAgSeqno and stores the id returned by the
    ''' control in textAgSeqno, where the edit, delete and get-group handlers read it.
    ''' </summary>
    Private Sub btnNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGroup.Click
        If bLogin = False Then
            Exit Sub
        End If

        If textAgName.TextLength = 0 Or textPAgSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디 및 주소록 그룹 이름을 입력해 주세요.")
            Exit Sub
        End If

        ' The returned value is written straight into textAgSeqno, and the text "0" is the only
        ' result reported as failure; in that case the "0" stays in the box.
        textAgSeqno.Text = AxKTPCBizX1.NewAddressGroup(comboGrouptype.SelectedIndex + 1, textAgName.Text, textPAgSeqno.Text)
        If textAgSeqno.Text = "0" Then
            MessageBox.Show("새로운 주소록 그룹 생성 실패")
        End If
    End Sub

    ''' <summary>
    ''' Sends type, name, parent id and group id in one call, so all three boxes must be filled
    ''' before anything is sent.
    ''' </summary>
    Private Sub btnEditGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGroup.Click
        Dim iRet As Integer
        If bLogin = False Then
            Exit Sub
        End If

        If textAgName.TextLength = 0 Or textPAgSeqno.TextLength = 0 Or textAgSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디 및 주소록 그룹 이름 및 주소록 그룹 아이디를 입력해 주세요.")
            Exit Sub
        End If

        iRet = AxKTPCBizX1.EditAddressGroup(comboGrouptype.SelectedIndex + 1, textAgName.Text, textPAgSeqno.Text, textAgSeqno.Text)
        ' 0 reports that the server could not be reached, 200 and 4400 both report a missing
        ' group, 2000 a failed edit, 4401 a group of another account, 4402 a missing parent and
        ' 4301 no right to rename; every other code shows nothing.
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            MessageBox.Show("해당 주소록 그룹이 존재하지 않음")
        ElseIf iRet = 2000 Then
            MessageBox.Show("주소록 그룹 수정 실패")
        ElseIf iRet = 4400 Then
            MessageBox.Show("해당 주소록 그룹이 존재하지 않음")
        ElseIf iRet = 4401 Then
            MessageBox.Show("다른 계정의 주소록 그룹 수정 불가")
        ElseIf iRet = 4402 Then
            MessageBox.Show("부모 주소록 그룹을 찾을 수 없습니다.")
        ElseIf iRet = 4301 Then
            MessageBox.Show("주소록 그룹 이름 변경 권한이 없음")
        End If
    End Sub

    ''' <summary>
    ''' Deletion sends only the type from comboGrouptype and the group id in textAgSeqno; the parent
    ''' id is not read.
    ''' </summary>
    Private Sub btnDelGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelGroup.Click
        Dim iRet As Integer

        If bLogin = False Then
            Exit Sub
        End If

        If textAgSeqno.TextLength = 0 Then
            MessageBox.Show("주소록 그룹 아이디를 입력해 주세요.")
            Exit Sub
        End If

        iRet = AxKTPCBizX1.DelAddressGroup(comboGrouptype.SelectedIndex + 1, textAgSeqno.Text)
        ' 0, 200, 2000 and 4401 each show a message and other codes are silent; dataGridGroupList
        ' is not touched here, so it keeps showing the group until a list is fetched again.
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")

        ElseIf iRet = 200 Then
            MessageBox.Show("해당 주소록 그룹이 존재하지 않음")

        ElseIf iRet = 2000 Then
            MessageBox.Show("주소록 그룹 삭제 실패")

        ElseIf iRet = 4401 Then
            MessageBox.Show("다른 사용자 그룹 삭제 불가")

        End If

    End Sub

    ''' <summary>
    ''' Fetches one group by id and shows it as a single row in dataGridGroupList, the same grid the
    ''' group-list handler fills.
    ''' </summary>
    Private Sub btnGetAddressGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAddressGroup.Click
        Dim vAdg As KTPCBizLib.IKTDAddressGroup
        Dim obj As Object
        Dim strRow(4) As String

        If bLogin = False Then
            Exit Sub
        End If

        If textAgSeqno.TextLength = 0 Then
            MessageBox.Show("주소록 그룹 아이디를 입력해 주세요.")
            Exit Sub
        End If

        obj = AxKTPCBizX1.GetAddressGroup(comboGrouptype.SelectedIndex + 1, textAgSeqno.Text)

        ' 데이터 그리드 클리어
        dataGridGroupList.Rows.Clear()
        ' The grid was already cleared right after the call, so on either failure branch it stays
        ' empty, unlike the list handlers, which keep old rows when a fetch fails.
        If Not obj Is Nothing Then
            If obj.GetType().IsCOMObject Then
                ' A COM object that lacks IKTDAddressGroup makes TryCast return Nothing, which
                ' adds no row and shows no message, while a non-COM result reports failure.
                vAdg = TryCast(obj, KTPCBizLib.IKTDAddressGroup)
                If Not vAdg Is Nothing Then
                    ' Type goes through Convert.ToString, while PDBID, DBID and Name go into the
                    ' row as returned.
                    strRow(0) = Convert.ToString(vAdg.Type)
                    strRow(1) = vAdg.PDBID
                    strRow(2) = vAdg.DBID
                    strRow(3) = vAdg.Name

                    dataGridGroupList.Rows.Add(strRow)
                End If
            Else
                MessageBox.Show("주소록 그룹 가져오기 실패")
            End If
        Else
            MessageBox.Show("주소록 그룹 가져오기 실패")
        End If
    End Sub

    ''' <summary>
    ''' Lists the child groups of the parent id in textPAgSeqno. The result replaces the contents of
    ''' dataGridGroupList only once an array has come back.
    ''' </summary>
    Private Sub btnGetGroupList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetGroupList.Click
        Dim vGrpArray As System.Array
        Dim vGrp As KTPCBizLib.IKTDAddressGroup
        Dim strRow(4) As String
        Dim iLoop As Integer
        Dim obj As Object

        If bLogin = False Then
            Exit Sub
        End If

        If textPAgSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디를 입력해 주세요.")
            Exit Sub
        End If

        obj = AxKTPCBizX1.GetAddressGroupList(comboGrouptype.SelectedIndex + 1, textPAgSeqno.Text)
        If obj Is Nothing Then
            MessageBox.Show("주소록 그룹 리스트 가져오기 실패, ")
            Exit Sub
        End If

        vGrpArray = obj
        If vGrpArray Is Nothing Then
            MessageBox.Show("주소록 그룹 리스트 가져오기 실패")
            Exit Sub
        End If

        ' 데이터 그리드 클리어
        dataGridGroupList.Rows.Clear()

        ' Each element passes the same null, COM and interface checks as in the call memo loop,
        ' and the four used slots of strRow are rewritten on every pass.
        For iLoop = 0 To vGrpArray.Length - 1
            obj = vGrpArray.GetValue(iLoop)

            If obj Is Nothing Then
                Continue For
            End If
            If Not obj.GetType().IsCOMObject Then
                Continue For
            End If

            vGrp = TryCast(obj, KTPCBizLib.IKTDAddressGroup)
            If Not vGrp Is Nothing Then
                strRow(0) = Convert.ToString(vGrp.Type)
                strRow(1) = vGrp.PDBID
                strRow(2) = vGrp.DBID
                strRow(3) = vGrp.Name

                dataGridGroupList.Rows.Add(strRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates a contact under the parent group in textAdPSeqno and stores the returned contact id
    ''' in textAdSeqno, where the edit, delete and get-contact handlers read it.
    ''' </summary>
    Private Sub btnNewAddressData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAddressData.Click
        If bLogin = False Then
            Exit Sub
        End If

        If textAdName.TextLength = 0 Or textAdPSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디 및 주소록 이름을 입력해 주세요.")
            Exit Sub
        End If

        ' And evaluates all four comparisons, so the call is refused only when textAdMNum,
        ' textAdHNum, textAdFNum and textAdONum are all empty; one filled box is enough.
        If textAdMNum.TextLength = 0 And textAdHNum.TextLength = 0 And textAdFNum.TextLength = 0 And textAdONum.TextLength = 0 Then
            MessageBox.Show("최소 하나 이상의 연락처를 입력해 주세요.")
            Exit Sub
        End If

        ' Every other field is sent as typed, empty boxes included. The contact type uses
        ' SelectedIndex + 1, but comboAdBirthdaytype.SelectedIndex is passed unchanged, so its
        ' first item sends 0 and no selection sends -1. The number boxes are passed in the order
        ' textAdMNum, textAdONum, textAdHNum, textAdFNum.
        textAdSeqno.Text = AxKTPCBizX1.NewAddressData(comboAdType.SelectedIndex + 1 _
                                                                              , textAdPSeqno.Text _
                                                                              , textAdName.Text _
                                                                              , textAdMNum.Text _
                                                                              , textAdONum.Text _
                                                                              , textAdHNum.Text _
                                                                              , textAdFNum.Text _
                                                                              , textAdCompany.Text _
                                                                              , textAdDepartment.Text _
                                                                              , textAdPosition.Text _
                                                                              , textAdBusiness.Text _
                                                                              , textAdzipcode.Text _
                                                                              , textAddress.Text _
                                                                              , textAdEmail.Text _
                                                                              , textAdMemo.Text _
                                                                              , textAdBirthday.Text _
                                                                              , comboAdBirthdaytype.SelectedIndex _
                                                                              , textNgName.Text _
                                                                              , textAdMetchance.Text _
                                                                              , textAdKeyman.Text _
                                                                              , textAdFavorite.Text)

        ' An empty returned string is the only case reported as failure; any non-empty text that
        ' comes back stays in the box as the new contact id.
        If textAdSeqno.TextLength = 0 Then
            MessageBox.Show("주소록 생성 실패")
        End If
    End Sub

    ''' <summary>
    ''' Edits the contact whose id is in textAdSeqno, sending the same fields as creation plus that
    ''' id; unlike creation, it does not require any number box to be filled.
    ''' </summary>
    Private Sub btnEditAddressData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAddressData.Click
        Dim iRet As Integer = 0

        If bLogin = False Then
            Exit Sub
        End If

        If textAdPSeqno.TextLength = 0 Or textAdSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디 및 수정할 주소록 아이디를 입력해 주세요.")
            Exit Sub
        End If
        If textAdName.TextLength = 0 Then
            MessageBox.Show("고객 이름을 입력해 주세요")
            Exit Sub
        End If

        ' The argument order matches btnNewAddressData_Click with textAdSeqno inserted after the
        ' parent id, and the birthday type again goes without the + 1.
        iRet = AxKTPCBizX1.EditAddressData(comboAdType.SelectedIndex + 1 _
                                                                            , textAdPSeqno.Text _
                                                                            , textAdSeqno.Text _
                                                                            , textAdName.Text _
                                                                            , textAdMNum.Text _
                                                                            , textAdONum.Text _
                                                                            , textAdHNum.Text _
                                                                            , textAdFNum.Text _
                                                                            , textAdCompany.Text _
                                                                            , textAdDepartment.Text _
                                                                            , textAdPosition.Text _
                                                                            , textAdBusiness.Text _
                                                                            , textAdzipcode.Text _
                                                                            , textAddress.Text _
                                                                            , textAdEmail.Text _
                                                                            , textAdMemo.Text _
                                                                            , textAdBirthday.Text _
                                                                            , comboAdBirthdaytype.SelectedIndex _
                                                                            , textNgName.Text _
                                                                            , textAdMetchance.Text _
                                                                            , textAdKeyman.Text _
                                                                            , textAdFavorite.Text)
        ' 0 means no server contact, 200 a missing contact, 2000 a failed edit, 4401 another
        ' user's contact, 4500 a parent group that is missing or not accessible, and 4502 a target
        ' group that is missing or not accessible; any other code shows nothing.
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            MessageBox.Show("해당 주소록 정보가 존재하지 않음")
        ElseIf iRet = 2000 Then
            MessageBox.Show("주소록 정보정보 수정 실패")
        ElseIf iRet = 4401 Then
            MessageBox.Show("다른 사용자 주소록 수정 불가")
        ElseIf iRet = 4500 Then
            MessageBox.Show("부모 그룹이 존재하지 않음, 접근 권한 없음")
        ElseIf iRet = 4502 Then
            MessageBox.Show("이동할 그룹이 존재하지 않음, 이동할 그룹 접근 권한이 없음")

        End If

    End Sub

    ''' <summary>
    ''' Deletes a contact by parent group id and contact id, and both boxes are required.
    ''' </summary>
    Private Sub btnDelAddressData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAddressData.Click
        Dim iRet As Integer

        If bLogin = False Then
            Exit Sub
        End If

        If textAdPSeqno.TextLength = 0 Or textAdSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디 및 삭제할 주소록 아이디를 입력해 주세요.")
            Exit Sub
        End If

        iRet = AxKTPCBizX1.DelAddressData(comboAdType.SelectedIndex + 1, textAdPSeqno.Text, textAdSeqno.Text)
        ' Only 0, 200, 2000 and 4500 show a message. Any other result leaves the form unchanged,
        ' and dataGridAddressData is never updated by this handler.
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            MessageBox.Show("해당 주소록 폴더가 존재하지 않음")
        ElseIf iRet = 2000 Then
            MessageBox.Show("주소록 삭제 실패")
        ElseIf iRet = 4500 Then
            MessageBox.Show("부모 그룹이 존재하지 않음, 접근 권한 없음")
        End If
    End Sub

    ''' <summary>
    ''' Fetches one contact by the id in textAdSeqno and shows it as a single row in
    ''' dataGridAddressData.
    ''' </summary>
    Private Sub btnGetAddressData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAddressData.Click
        Dim vAdd As KTPCBizLib.IKTDAddressData
        Dim obj As Object
        Dim strRow(19) As String

        If bLogin = False Then
            Exit Sub
        End If

        If textAdSeqno.TextLength = 0 Then
            MessageBox.Show("주소록 아이디를 입력해 주세요.")
            Exit Sub
        End If

        obj = AxKTPCBizX1.GetAddressData(comboAdType.SelectedIndex + 1, textAdSeqno.Text)
        ' Unlike the other fetch handlers, a Nothing or non-COM result shows no message and leaves
        ' the grid as it was; the grid is cleared only once a COM object has arrived.
        If Not obj Is Nothing Then
            If obj.GetType().IsCOMObject Then
                vAdd = TryCast(obj, KTPCBizLib.IKTDAddressData)

                ' 데이터 그리드 클리어
                dataGridAddressData.Rows.Clear()

                ' strRow(19) gives 20 slots, all filled below in the grid's column order from Type
                ' and DBID through ZipCode, with Type and BirthType passed through
                ' Convert.ToString.
                If Not vAdd Is Nothing Then
                    strRow(0) = Convert.ToString(vAdd.Type)
                    strRow(1) = vAdd.DBID
                    strRow(2) = vAdd.Name
                    strRow(3) = vAdd.Address
                    strRow(4) = vAdd.BirthDay
                    strRow(5) = Convert.ToString(vAdd.BirthType)
                    strRow(6) = vAdd.Business
                    strRow(7) = vAdd.CompanyName
                    strRow(8) = vAdd.Department
                    strRow(9) = vAdd.Email
                    strRow(10) = vAdd.Favorite
                    strRow(11) = vAdd.FaxNum
                    strRow(12) = vAdd.HomeNum
                    strRow(13) = vAdd.Keyman
                    strRow(14) = vAdd.Memo
                    strRow(15) = vAdd.MetChance
                    strRow(16) = vAdd.MobileNum
                    strRow(17) = vAdd.OfficeNum
                    strRow(18) = vAdd.Position
                    strRow(19) = vAdd.ZipCode
                    dataGridAddressData.Rows.Add(strRow)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists all contacts under the parent group in textAdPSeqno, adding one row for each element
    ''' that passes the null, COM and interface checks.
    ''' </summary>
    Private Sub btnGetAddressDataList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAddressDataList.Click
        Dim vAdArray As System.Array
        Dim vAdd As KTPCBizLib.IKTDAddressData
        Dim strRow(20) As String
        Dim iLoop As Integer
        Dim obj As Object

        If bLogin = False Then
            Exit Sub
        End If
        If textAdPSeqno.TextLength = 0 Then
            MessageBox.Show("부모 주소록 그룹 아이디를 입력해 주세요.")
            Exit Sub
        End If

        obj = AxKTPCBizX1.GetAddressDataList(comboAdType.SelectedIndex + 1, textAdPSeqno.Text)
        If obj Is Nothing Then
            MessageBox.Show("주소록 리스트 가져오기 실패")
            Exit Sub
        End If

        vAdArray = obj
        If vAdArray Is Nothing Then
            MessageBox.Show("주소록 리스트 가져오기 실패")
            Exit Sub
        End If

        ' 데이터 그리드 클리어
        dataGridAddressData.Rows.Clear()

        For iLoop = 0 To vAdArray.Length - 1
            obj = vAdArray.GetValue(iLoop)

            If obj Is Nothing Then
                Continue For
            End If
            If Not obj.GetType().IsCOMObject Then
                Continue For
            End If

            vAdd = TryCast(obj, KTPCBizLib.IKTDAddressData)
            If Not vAdd Is Nothing Then
                ' Slots 0 to 19 are rewritten on each pass in the same order as
                ' btnGetAddressData_Click, so both handlers produce matching rows in the grid they
                ' share.
                strRow(0) = Convert.ToString(vAdd.Type)
                strRow(1) = vAdd.DBID
                strRow(2) = vAdd.Name
                strRow(3) = vAdd.Address
                strRow(4) = vAdd.BirthDay
                strRow(5) = Convert.ToString(vAdd.BirthType)
                strRow(6) = vAdd.Business
                strRow(7) = vAdd.CompanyName
                strRow(8) = vAdd.Department
                strRow(9) = vAdd.Email
                strRow(10) = vAdd.Favorite
                strRow(11) = vAdd.FaxNum
                strRow(12) = vAdd.HomeNum
                strRow(13) = vAdd.Keyman
                strRow(14) = vAdd.Memo
                strRow(15) = vAdd.MetChance
                strRow(16) = vAdd.MobileNum
                strRow(17) = vAdd.OfficeNum
                strRow(18) = vAdd.Position
                strRow(19) = vAdd.ZipCode

                dataGridAddressData.Rows.Add(strRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Registers the number in textRecvPhoneNum as a receiving number; no length or empty check is
    ''' made before the call.
    ''' </summary>
    Private Sub btnRecvPhoneAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecvPhoneAdd.Click
        Dim iRet As Integer

        If bLogin = False Then
            Exit Sub
        End If

        iRet = AxKTPCBizX1.SetRecvPhone(textRecvPhoneNum.Text)
        ' On 200 no message is shown and GetRecvPhoneList runs, the same routine
        ' btnGetRecvPhone_Click calls. 3001 reports an already registered number, 4005 another
        ' user's in-house number and 4004 a number that is not the user's in-house number; other
        ' codes are silent.
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            GetRecvPhoneList()
        ElseIf iRet = 2000 Then
            MessageBox.Show("수신번호 추가 실패")
        ElseIf iRet = 3001 Then
            MessageBox.Show("이미 수신번호로 등록된 번호입니다.")
        ElseIf iRet = 4005 Then
            MessageBox.Show("다른 사용자의 사내번호로 등록된 번호입니다.")
        ElseIf iRet = 4004 Then
            MessageBox.Show("사용자의 사내번호가 아닙니다.")
        End If
    End Sub

    Private Sub btnRecvPhoneDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecvPhoneDel.Click
        Dim iRet As Integer

        If bLogin = False Then
            Exit Sub
        End If

        ' Removes the single number in textRecvPhoneNum. Here 4004 reports that the number does
        ' not exist, a different text from the one the same code gets when adding.
        iRet = AxKTPCBizX1.RemoveRecvPhone(textRecvPhoneNum.Text)
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            GetRecvPhoneList()
        ElseIf iRet = 2000 Then
            MessageBox.Show("수신번호 삭제 실패")
        ElseIf iRet = 4004 Then
            MessageBox.Show("수신번호가 존재하지 않습니다.")
        End If
    End Sub

    Private Sub btnRecvPhoneAllDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecvPhoneAllDelete.Click
        Dim iRet As Integer
        If bLogin = False Then
            Exit Sub
        End If

        ' Removes every receiving number in one call, with no confirmation prompt. 200 calls
        ' GetRecvPhoneList, 0 and 2000 show messages, and other codes are silent.
        iRet = AxKTPCBizX1.RemoveAllRecvPhone()
        If iRet = 0 Then
            MessageBox.Show("서버와 통신 불가")
        ElseIf iRet = 200 Then
            GetRecvPhoneList()
        ElseIf iRet = 2000 Then
            MessageBox.Show("수신번호 삭제 실패")
        End If
    End Sub

    ''' <summary>
    ''' Only checks the login and calls GetRecvPhoneList, the routine the three receive-number
    ''' handlers above also call after a 200 result.
    ''' </summary>
    Private Sub btnGetRecvPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetRecvPhone.Click
        If bLogin = False Then
            Exit Sub
        End If

        GetRecvPhoneList()
    End Sub

    ''' <summary>
    ''' Places a click-to-call from the number chosen in comboSendCallNum to the number in
    ''' textCalleeNumber.
    ''' </summary>
    Private Sub btnSendCTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCTC.Click
        Dim strComp As String
        Dim iDialLen As Integer

        Dim iRet As Integer
        If bLogin = False Then
            Exit Sub
        End If

        ' Only the length is checked, with a minimum of 8 characters: 01011112222, with 11 digits,
        ' passes and 1234567, with 7, is refused. Letters or dashes are not rejected here.
        If textCalleeNumber.TextLength < 8 Then
            MessageBox.Show("01011112222 형태로 전화번호를 입력해 주세요.")
            Exit Sub
        End If

        ' The caller is the selected item's text (empty with none selected), held to the same
        ' 8-character minimum, so no selection or an item such as 0212345 is refused.
        strComp = Convert.ToString(comboSendCallNum.SelectedItem)
        iDialLen = strComp.Length
        If iDialLen < 8 Then
            MessageBox.Show("발신번호 리스트에서 발신번호를 선택해 주세요.")
            Exit Sub
        End If

        iRet = AxKTPCBizX1.SendCTC(strComp, textCalleeNumber.Text)
        ' 200 gives no message. Codes 2000, 3000, 4004 and 4101 to 4104 each map to a message, and
        ' any other code shows nothing.
        If iRet = 200 Then
            ' 성공
        ElseIf iRet = 2000 Then
            MessageBox.Show("CTC 요청 메시지 전송 실패")
        ElseIf iRet = 3000 Then
            MessageBox.Show("상대방이 이미 통화중이거나 전화를 받을 수 없는 상황임")
        ElseIf iRet = 4004 Then
            MessageBox.Show("자신의 발신 번호가 아님")
        ElseIf iRet = 4101 Then
            MessageBox.Show("Click To Call(CTC) 사용권한이 없음")
        ElseIf iRet = 4102 Then
            MessageBox.Show("CTC 사용 가능 시간이 아님")
        ElseIf iRet = 4103 Then
            MessageBox.Show("허용되지 않은 전화번호임(블랙리스트)")
        ElseIf iRet = 4104 Then
            MessageBox.Show("CTC 요청 IP가 허용되지 않은 IP임")

        End If

    End Sub

    ''' <summary>
    ''' Sends a CON request carrying only the caller number from comboSendCallNum; unlike
    ''' btnSendCTC_Click, no callee box is read.
    ''' </summary>
    Private Sub btnSendCON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCON.Click
        Dim strComp As String
        Dim iDialLen As Integer

        Dim iRet As Integer
        If bLogin = False Then
            Exit Sub
        End If

        ' The selected caller number gets the same 8-character check as in btnSendCTC_Click.
        strComp = Convert.ToString(comboSendCallNum.SelectedItem)
        iDialLen = strComp.Length
        If iDialLen < 8 Then
            MessageBox.Show("발신번호 리스트에서 발신번호를 선택해 주세요.")
            Exit Sub
        End If

        iRet = AxKTPCBizX1.SendCON(strComp)
        ' The listed codes match those of the CTC handler, and the 4104 text still names CTC.
        ' Unlike that handler, every unlisted code reaches the final Else branch, which opens a
        ' message box.
        If iRet = 200 Then
            ' 성공
        ElseIf iRet = 2000 Then
            MessageBox.Show("CON 요청 메시지 전송 실패")
        ElseIf iRet = 3000 Then
            MessageBox.Show("상대방이 이미 통화중이거나 전화를 받을 수 없는 상황임")
        ElseIf iRet = 4004 Then
            MessageBox.Show("자신의 발신 번호가 아님")
        ElseIf iRet = 4101 Then
            MessageBox.Show("Click On(CON) 사용권한이 없음")
        ElseIf iRet = 4102 Then
            MessageBox.Show("CON 사용 가능 시간이 아님")
        ElseIf iRet = 4103 Then
            MessageBox.Show("허용되지 않은 전화번호임(블랙리스트)")
        ElseIf iRet = 4104 Then
            MessageBox.Show("CTC 요청 IP가 허용되지 않은 IP임")
        Else
            MessageBox.Show("")
        End If
    End Sub

End Class
