Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb
Imports ADOX

Imports System.Data.SqlClient
Imports dbgodr4u
Imports System.IO.IsolatedStorage

Imports System.Windows.Forms
Imports System.Drawing.Color
Imports BarcodeLib
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.FilterBar
Imports System.Web
Imports System.Web.Mail
Imports SEND_EMAIL
Imports System.ServiceProcess
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Module Initial
    ''' <summary>
    ''' Assigns every Chinese-interface menu, toolbar and report-title array in one pass, reading
    ''' each entry through Language.g with a fixed numeric id. The NoInlining attribute stops the
    ''' JIT from folding this body into a caller, so the method always runs in its own stack frame.
    ''' Each array literal builds a new array, so any code that kept a reference to an earlier array
    ''' still sees the old entries.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> Public Sub PUBARRAY중국어()

        ' Every assignment sits inside this test. When Language.ing(10612) is False the method
        ' returns without touching any array, and the arrays keep whatever values they held
        ' before.
        If Language.ing(10612) Then

            ' Eight top-level main-menu entries, listed in display order.
            config.MainMenuTop언어팩 = {Language.g(1948906), Language.g(1948918), Language.g(1948930), Language.g(1948942), Language.g(1948954), Language.g(1948970), Language.g(1948982), Language.g(1948990)}

            ' The icon array and the tooltip array below each hold 18 entries and are paired by
            ' index. Adding or removing an entry in one needs the same change at the same position
            ' in the other, or later entries fall out of step.
            config.MainMenuTop아이콘 = {Language.g(1948998), Language.g(1949010), Language.g(1949018), Language.g(1949026), Language.g(1949034), Language.g(1949042), Language.g(1949050), Language.g(1949062), Language.g(1949072), Language.g(1949082), Language.g(1949092), Language.g(1949102), Language.g(1949110), Language.g(1949118), Language.g(1949130), Language.g(1949142), Language.g(1949150), Language.g(1949158)}
            config.MainMenuTop툴팁 = {Language.g(1949166), Language.g(1949178), Language.g(1949186), Language.g(1949194), Language.g(1949202), Language.g(1949210), Language.g(1949218), Language.g(1949230), Language.g(1949240), Language.g(1949250), Language.g(1949260), Language.g(1949270), Language.g(1949278), Language.g(1949286), Language.g(1949298), Language.g(1949312), Language.g(1949320), Language.g(1949328)}
            ' PANMENU, MEMMENU, JAJEMENU, WONMENU and UTILMENU each hold ten entries, while EMMENU
            ' holds nine and 창MENU fifteen. Code that indexes these lists has to use each array's
            ' own length rather than assume a shared size.
            PANMENU = {Language.g(1949336), Language.g(1949360), Language.g(1949382), Language.g(1949412), Language.g(1949436), Language.g(1949454), Language.g(1949474), Language.g(1949494), Language.g(1949526), Language.g(1949556)}
            MEMMENU = {Language.g(1949574), Language.g(1949600), Language.g(1949622), Language.g(1949640), Language.g(1949662), Language.g(1949684), Language.g(1949710), Language.g(1949736), Language.g(1949754), Language.g(1949772)}
            JAJEMENU = {Language.g(1949790), Language.g(1949832), Language.g(1949868), Language.g(1949888), Language.g(1949908), Language.g(1949930), Language.g(1949952), Language.g(1949976), Language.g(1949996), Language.g(1950016)}
            WONMENU = {Language.g(1950040), Language.g(1950068), Language.g(1950092), Language.g(1950116), Language.g(1950140), Language.g(1950160), Language.g(1950176), Language.g(1950192), Language.g(1950218), Language.g(1950246)}
            EMMENU = {Language.g(1950264), Language.g(1950292), Language.g(1950314), Language.g(1950336), Language.g(1950360), Language.g(1950378), Language.g(1950400), Language.g(1950418), Language.g(1950436)}
            UTILMENU = {Language.g(1950454), Language.g(1950482), Language.g(1950508), Language.g(1950530), Language.g(1950550), Language.g(1950580), Language.g(1950606), Language.g(1950628), Language.g(1950652), Language.g(1950672)}
            창MENU = {Language.g(1950694), Language.g(1950722), Language.g(1950746), Language.g(1950770), Language.g(1950782), Language.g(1950794), Language.g(1950810), Language.g(1950826), Language.g(1950842), Language.g(1950862), Language.g(1950882), Language.g(1950898), Language.g(1950910), Language.g(1950924), Language.g(1950938)}

            ' SUB거래명세표 and ILUTIL.aInWork below both hold 23 entries.
            SUB거래명세표 = {Language.g(1950958), Language.g(1950976), Language.g(1950994), Language.g(1951018), Language.g(1951042), Language.g(1951060), Language.g(1951076), Language.g(1951092), Language.g(1951106), Language.g(1951124), Language.g(1951142), Language.g(1951160), Language.g(1951178), Language.g(1951196), Language.g(1951214), Language.g(1951232), Language.g(1951252), Language.g(1951272), Language.g(1951290), Language.g(1951314), Language.g(1951338), Language.g(1951358), Language.g(1951376)}
            ILUTIL.aInWork = {Language.g(1951394), Language.g(1951406), Language.g(1951418), Language.g(1951436), Language.g(1951454), Language.g(1951466), Language.g(1951476), Language.g(1951486), Language.g(1951494), Language.g(1951506), Language.g(1951518), Language.g(1951530), Language.g(1951542), Language.g(1951554), Language.g(1951566), Language.g(1951578), Language.g(1951592), Language.g(1951606), Language.g(1951618), Language.g(1951636), Language.g(1951654), Language.g(1951668), Language.g(1951680)}
            ' Array.Clone makes a shallow copy, so aComKind원본 is a separate 23-entry array, and
            ' reassigning an element of aInWork later leaves this copy unchanged. The copy must
            ' come after the aInWork assignment; placed earlier, it would copy the previous array.
            ILUTIL.aComKind원본 = CType(ILUTIL.aInWork.Clone, String())
            ' The product combo list depends on config.MAINWORK. A match on the first id gives 8
            ' entries, a match on the second gives 20, and any other value gives 23. Callers
            ' therefore have to read the list's length rather than assume one.
            If config.MAINWORK = Language.g(1951692) Then
                ILUTIL.aComKind제품별콤보 = {Language.g(1951698), Language.g(1951710), Language.g(1951722), Language.g(1951740), Language.g(1951758), Language.g(1951770), Language.g(1951780), Language.g(1951792)}
            ElseIf config.MAINWORK = Language.g(1951804) Then
                ' This branch is reached only when the first comparison fails.
                ILUTIL.aComKind제품별콤보 = {Language.g(1951810), Language.g(1951822), Language.g(1951834), Language.g(1951852), Language.g(1951870), Language.g(1951882), Language.g(1951892), Language.g(1951902), Language.g(1951910), Language.g(1951922), Language.g(1951934), Language.g(1951946), Language.g(1951958), Language.g(1951970), Language.g(1951982), Language.g(1951994), Language.g(1952008), Language.g(1952022), Language.g(1952036), Language.g(1952048)}
            Else
                ILUTIL.aComKind제품별콤보 = {Language.g(1952060), Language.g(1952072), Language.g(1952084), Language.g(1952102), Language.g(1952120), Language.g(1952132), Language.g(1952142), Language.g(1952152), Language.g(1952160), Language.g(1952172), Language.g(1952184), Language.g(1952196), Language.g(1952208), Language.g(1952220), Language.g(1952232), Language.g(1952244), Language.g(1952258), Language.g(1952272), Language.g(1952284), Language.g(1952302), Language.g(1952320), Language.g(1952334), Language.g(1952346)}
            End If

            ' Each later MAINWORK test compares against its own lookup id. Where it matches, the
            ' shorter list is assigned.
            If config.MAINWORK = Language.g(1952358) Then
                ' Only one entry in this case, so code must not index past position 0.
                SUB전표입력 = {Language.g(1952364)}
            Else
                ' Five entries. The last one is the value of xey rather than a Language.g lookup,
                ' so it reflects xey as it stands at the moment this method runs.
                SUB전표입력 = {Language.g(1952382), Language.g(1952400), Language.g(1952426), Language.g(1952448), xey}
            End If

            ' The next four lists do not depend on MAINWORK and always hold 5, 10, 7 and 11
            ' entries.
            SUB세금계산서 = {Language.g(1952470), Language.g(1952516), Language.g(1952562), Language.g(1952588), Language.g(1952624)}
            SUB판매현황 = {Language.g(1952658), Language.g(1952682), Language.g(1952712), Language.g(1952746), Language.g(1952780), Language.g(1952808), Language.g(1952836), Language.g(1952858), Language.g(1952906), Language.g(1952934)}
            SUB순위표 = {Language.g(1952952), Language.g(1952976), Language.g(1953000), Language.g(1953048), Language.g(1953066), Language.g(1953084), Language.g(1953102)}
            SUB일보월보 = {Language.g(1953120), Language.g(1953146), Language.g(1953172), Language.g(1953190), Language.g(1953208), Language.g(1953226), Language.g(1953244), Language.g(1953288), Language.g(1953310), Language.g(1953328), Language.g(1953346)}
            ' A match gives three entries; otherwise the list holds fourteen.
            If config.MAINWORK = Language.g(1953364) Then
                SUB회계장부 = {Language.g(1953370), Language.g(1953396), Language.g(1953420)}
            Else
                SUB회계장부 = {Language.g(1953436), Language.g(1953462), Language.g(1953488), Language.g(1953512), Language.g(1953532), Language.g(1953548), Language.g(1953564), Language.g(1953586), Language.g(1953608), Language.g(1953630), Language.g(1953656), Language.g(1953684), Language.g(1953712), Language.g(1953732)}
            End If
            ' These two lists are fixed at four entries each.
            SUB영업실적 = {Language.g(1953756), Language.g(1953784), Language.g(1953812), Language.g(1953836)}
            SUB영업원장 = {Language.g(1953858), Language.g(1953876), Language.g(1953900), Language.g(1953916)}
            ' A match gives two entries; otherwise three.
            If config.MAINWORK = Language.g(1953930) Then
                SUB라벨 = {Language.g(1953936), Language.g(1953954)}
            Else
                SUB라벨 = {Language.g(1953972), Language.g(1953990), Language.g(1954008)}
            End If

            ' A match gives two entries; otherwise five.
            If config.MAINWORK = Language.g(1954026) Then
                SUB재고보고서 = {Language.g(1954032), Language.g(1954052)}
            Else
                SUB재고보고서 = {Language.g(1954068), Language.g(1954088), Language.g(1954116), Language.g(1954136), Language.g(1954174)}
            End If
            ' These four lists are fixed at 5, 2, 2 and 5 entries, whatever MAINWORK holds.
            SUB재고조사서 = {Language.g(1954210), Language.g(1954230), Language.g(1954250), Language.g(1954270), Language.g(1954294)}
            SUB소요량 = {Language.g(1954312), Language.g(1954332)}
            SUB지점 = {Language.g(1954356), Language.g(1954378)}
            SUB복수거래원장 = {Language.g(1954400), Language.g(1954424), Language.g(1954448), Language.g(1954476), Language.g(1954504)}
            ' A match gives a single entry; otherwise five.
            If config.MAINWORK = Language.g(1954532) Then
                SUB부가세원장 = {Language.g(1954538)}
            Else
                SUB부가세원장 = {Language.g(1954556), Language.g(1954576), Language.g(1954602), Language.g(1954628), Language.g(1954642)}
            End If
            ' Both lists are fixed at two entries.
            SUB발주관리 = {Language.g(1954660), Language.g(1954682)}
            SUB수주관리 = {Language.g(1954704), Language.g(1954726)}

            ' aFileMenu holds 33 entries, indices 0 to 32.
            aFileMenu = {Language.g(1954748), Language.g(1954772), Language.g(1954790), Language.g(1954818), Language.g(1954844), Language.g(1954864), Language.g(1954884), Language.g(1954902), Language.g(1954920), Language.g(1954954), Language.g(1954982), Language.g(1955000), Language.g(1955020), Language.g(1955046), Language.g(1955082), Language.g(1955118), Language.g(1955144), Language.g(1955170), Language.g(1955192), Language.g(1955214), Language.g(1955252), Language.g(1955278), Language.g(1955312), Language.g(1955346), Language.g(1955380), Language.g(1955410), Language.g(1955444), Language.g(1955468), Language.g(1955492), Language.g(1955524), Language.g(1955552), Language.g(1955578), Language.g(1955604)}

            ' aCfgMenu holds 16 entries, indices 0 to 15.
            aCfgMenu = {Language.g(1955630), Language.g(1955654), Language.g(1955672), Language.g(1955694), Language.g(1955716), Language.g(1955742), Language.g(1955762), Language.g(1955784), Language.g(1955806), Language.g(1955828), Language.g(1955858), Language.g(1955876), Language.g(1955904), Language.g(1955926), Language.g(1955948), Language.g(1955962)}
            ' KARR holds 31 entries, indices 0 to 30, which is what makes the overwrites of
            ' positions 24 and 25 below valid.
            KARR = {Language.g(1956004), Language.g(1956024), Language.g(1956044), Language.g(1956064), Language.g(1956084), Language.g(1956104), Language.g(1956124), Language.g(1956144), Language.g(1956164), Language.g(1956184), Language.g(1956204), Language.g(1956224), Language.g(1956244), Language.g(1956264), Language.g(1956282), Language.g(1956302), Language.g(1956322), Language.g(1956342), Language.g(1956362), Language.g(1956382), Language.g(1956402), Language.g(1956418), Language.g(1956438), Language.g(1956458), Language.g(1956480), Language.g(1956502), Language.g(1956522), Language.g(1956542), Language.g(1956562), Language.g(1956582), Language.g(1956602)}
            ' This test must follow the KARR assignment. Run earlier, its changes would be
            ' discarded when the array literal replaces the whole array. It applies only when
            ' config.cfgFWORK equals exactly 31; any other value keeps the default entries.
            If config.cfgFWORK = 31 Then
                ' For example, with cfgFWORK = 31, KARR(24) ends as the 1956620 lookup instead of
                ' the 1956480 one.
                KARR(24) = Language.g(1956620)
                ' Likewise KARR(25) ends as the 1956640 lookup instead of the 1956502 one. No
                ' other KARR entry changes.
                KARR(25) = Language.g(1956640)
            End If
            ' SAARR holds two entries and is the last assignment in the gated block.
            SAARR = {Language.g(1956660), Language.g(1956680)}

        End If
    End Sub

End Module
