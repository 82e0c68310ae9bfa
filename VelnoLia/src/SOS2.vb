Imports dznet
Imports System.Management
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports Microsoft.Win32

''' <summary>
''' Fills slots 1 to 700 of the GURARR array on the passed Dr_Web object with fixed fee account
''' entries, then builds two parallel lookup arrays on the same object from them. Most entries are
''' text that starts with a code, then a separator and a description; some slots are blank, some
''' hold only a code, and one holds only a description. Each entry up to config.x계정최대인덱스 is tagged
''' with its own slot number and the tagged strings are sorted. The sorted order is then split back
''' into GURARR코드정렬, the first four characters, and GURARR인덱스정렬, the original slot. The two sorted
''' arrays reflect GURARR only as it stood when RGUR_LOAD ran, so a later change to GURARR is not
''' seen in them until it runs again.
''' </summary>
Module SOS2


    '-------------------------------------------------------------------------------
    Function RGUR_LOAD(ByVal oDr As Dr_Web)
        ' Counter shared by both loops at the end. It walks slots 1 to config.x계정최대인덱스, so slot 0
        ' of GURARR, RGUR and the two output arrays is never written or read here.
        Dim II As Integer

        ' Entries are written by fixed slot number, and that slot number is what GURARR인덱스정렬 later
        ' reports, so moving an entry to another slot changes the position readers get back for
        ' it. Only the first four characters become the code, so this entry and the next three all
        ' give "5031", not their full eight-digit codes. The rest of each key decides their order
        ' among themselves.
        oDr.GURARR(1) = "50311000+제200형사손해금"
        oDr.GURARR(2) = "50312000+제100손해금"
        oDr.GURARR(3) = "50313000+재50손해금"
        oDr.GURARR(4) = "50314000+제30)손해금"
        ' A three-digit code keeps its separator in the four characters taken, so this entry
        ' yields "502+". Keys are compared as text from the left, so "502+" lands after "5015+"
        ' from slot 26 (third character 2 against 1), even though 502 is the smaller number.
        oDr.GURARR(5) = "502+외래소아정기예방접종료"
        oDr.GURARR(6) = "601+(예방)검진비본인(감기)"
        oDr.GURARR(7) = "601+(예방)검진비(번인-보험)"
        oDr.GURARR(8) = "601+(성예방)검진비(본인)"
        oDr.GURARR(9) = "601+(성예방)검진비(보험)"
        oDr.GURARR(10) = "601+(지간)검진비(본인)"
        oDr.GURARR(11) = "601+(지가)검진비(보험)"
        oDr.GURARR(12) = "6712+기질진단(면책통계작성용)"
        oDr.GURARR(13) = "515+추나요법(포괄수가)"
        oDr.GURARR(14) = "326+추나요법(면책통계작성용 보험)"
        oDr.GURARR(15) = "601+초음파질초음파(면책통계작성용 보험)"
        ' The separator is never checked. An asterisk here gives the code "6413" just as a plus
        ' sign would, because only the first four characters are used.
        oDr.GURARR(16) = "64137028*집중강화소아육아관이의거리(본인)"
        oDr.GURARR(17) = "64138298*집중강화소아육아관이의거리(보험)"
        oDr.GURARR(18) = "6604+소태향본인(면책통계작성)"
        oDr.GURARR(19) = "6604+수태향지본(면책통계작성)"
        oDr.GURARR(20) = "5001+접수료"
        oDr.GURARR(21) = "5003+초진료"
        oDr.GURARR(22) = "5005+재진료"
        oDr.GURARR(23) = "5008+물리치료 및 운동요법료"
        oDr.GURARR(24) = "5009+안마요법"
        oDr.GURARR(25) = "5012+전파자기치료"
        oDr.GURARR(26) = "5015+약물창포자료"
        oDr.GURARR(27) = "5026+초음파자료"
        oDr.GURARR(28) = "5032+외사치료"
        ' Slots 29 and 30 hold identical text, as do 31 and 32. After tagging they differ only in
        ' the appended slot text, which decides their order, and each copy still gets its own line
        ' in both sorted arrays.
        oDr.GURARR(29) = "5101+이비인후과처치료" ' 1
        oDr.GURARR(30) = "5101+이비인후과처치료" ' 2
        oDr.GURARR(31) = "5101+제비인후과처치료" ' 3
        oDr.GURARR(32) = "5101+제비인후과처치료" ' 4 (이비인후과)
        oDr.GURARR(33) = "5102+주사요법료"
        oDr.GURARR(34) = "5022+생화학적검사료"
        oDr.GURARR(35) = "5023+혈청학적검사"
        oDr.GURARR(36) = "3101+검사비" '1
        oDr.GURARR(37) = "3101+검사비" '2

        oDr.GURARR(38) = "6502+구내염촛기"
        oDr.GURARR(39) = "6503+구충요법"
        oDr.GURARR(40) = "6602+구복치료"
        oDr.GURARR(41) = "8102+초류"
        oDr.GURARR(42) = "8139+물격주사료"
        oDr.GURARR(43) = "8181+수지혈력"
        oDr.GURARR(44) = "8301+시험조조치"
        oDr.GURARR(45) = "9106+예방접종료"
        oDr.GURARR(46) = "9999+심제료"
        oDr.GURARR(47) = "4201+처방조제료"
        oDr.GURARR(48) = "6911+기타(})(}) (상급병환)"
        oDr.GURARR(49) = "6911+기자(})(}) (상급병환)"
        oDr.GURARR(50) = "6611+기여(})(}) (상급병환)"
        oDr.GURARR(51) = "5501+야간가산료"
        oDr.GURARR(52) = "5503+휴일가산료"
        oDr.GURARR(53) = "9101+주사침"
        ' The leading zero is kept as text. "0999" sorts ahead of "1001" from slot 158, the same
        ' order a numeric compare would give, because both are four digits long.
        oDr.GURARR(54) = "0999+멸균필{"
        oDr.GURARR(55) = "2101+엑스선상해(면책통계작성용)"
        oDr.GURARR(56) = "9101+주사침(면책통계작성)"
        ' With a minus sign the code is still "6911", the same as the plus-separated entries in
        ' slots 48 and 49. All four share one code in GURARR코드정렬 and are told apart only by the
        ' rest of their keys.
        oDr.GURARR(57) = "6911-국민건강보험비(60% 차감)"
        oDr.GURARR(58) = "6911-국민건강보험비(40% 차감)"
        oDr.GURARR(59) = "4201+처방조제료"
        ' Blank slots are tagged and sorted like any other slot. They therefore take lines in
        ' GURARR코드정렬 and GURARR인덱스정렬 too, so readers of those arrays cannot assume every line
        ' carries a code.
        oDr.GURARR(60) = ""
        oDr.GURARR(61) = "3279+향정신신경용약"
        oDr.GURARR(62) = "3229+마전"
        oDr.GURARR(63) = "3229+계마이상진증후경"
        oDr.GURARR(64) = "3729+향정신신경용약"
        oDr.GURARR(65) = "3729+마전"
        oDr.GURARR(66) = "3279+계마이상진증후경"
        oDr.GURARR(67) = "6161+한방만성병관리(보험)"
        oDr.GURARR(68) = "2101+폐의암(면책통계작성용)"
        oDr.GURARR(69) = "2101+흉부암(면책통계작성용)"
        oDr.GURARR(70) = "2101+흉복검진(면책통계작성용)"
        oDr.GURARR(71) = "2101+흉복검진(면책통계작성용)"
        oDr.GURARR(72) = "6101+접수지료"
        oDr.GURARR(73) = "6301+초진료"
        oDr.GURARR(74) = "6305+재진료"
        oDr.GURARR(75) = "7101+X-선사진료"
        oDr.GURARR(76) = "6311+핸션장일정"
        oDr.GURARR(77) = "6401+황해검사료"
        oDr.GURARR(78) = "6603+족상치료"
        oDr.GURARR(79) = "7102+복부사진료"
        oDr.GURARR(80) = "7110+중렐폐기암의"
        oDr.GURARR(81) = "6602+도구폐암실기"
        oDr.GURARR(82) = "6603+치료래점점프"
        oDr.GURARR(83) = "7115+주업자폐기국부압박"
        oDr.GURARR(84) = "6102+접수지료"
        oDr.GURARR(85) = "6401+초음파진단료"
        oDr.GURARR(86) = "6201+초진료"
        oDr.GURARR(87) = "6205+재진료"
        oDr.GURARR(88) = "6201+초진료"  '진맥진찰(분관)
        oDr.GURARR(89) = "6205+재진료"   '진맥진찰(분관)
        oDr.GURARR(90) = "6603+침치료"
        oDr.GURARR(91) = "6604+추구요법"
        oDr.GURARR(92) = "6609+초음파요법"
        oDr.GURARR(93) = "6601+제축요법"
        oDr.GURARR(94) = "9999+수액"
        oDr.GURARR(95) = "3902+지역선료"
        oDr.GURARR(96) = "4301+추출공법약제료(당법)"
        oDr.GURARR(97) = "4301+추출공법약제료(심법)"
        oDr.GURARR(98) = "4301+추출공법약제료(소법)"
        oDr.GURARR(99) = "4301+추출공법약제료(집법)"
        oDr.GURARR(100) = "4301+추출공법약제료(계법)"
        oDr.GURARR(101) = "4301+추출공법약제료(분법)"
        oDr.GURARR(102) = "4301+추출공법약제료(담법)"
        oDr.GURARR(103) = "4301+추출공법약제료(허제)"
        oDr.GURARR(104) = "4301+추출공법약제료(물제)"
        oDr.GURARR(105) = "4301+추출공법약제료(발제)"
        oDr.GURARR(106) = "4301+추출공법약제료(반제)"
        oDr.GURARR(107) = "4301+추출공법약제료(방제)"
        oDr.GURARR(108) = "4301+추출공법약제료(포제)"
        oDr.GURARR(109) = "4301+추출공법약제료(완제)"
        oDr.GURARR(110) = "4301+추출공법약제료(단제)"
        oDr.GURARR(111) = "4301+추출공법약제료(편제)"
        oDr.GURARR(112) = "4301+추출공법약제료(산제)"
        oDr.GURARR(113) = "4301+추출공법약제료(탕제)"
        oDr.GURARR(114) = "4301+추출공법약제료(죽제)"
        oDr.GURARR(115) = "4301+추출공법약제료(고제)"
        oDr.GURARR(116) = "4301+추출공법약제료(환제)"
        oDr.GURARR(117) = "4301+추출공법약제료(주제)"
        oDr.GURARR(118) = "4301+추출공법약제료(환제)"
        oDr.GURARR(119) = "4301+추출공법약제료(기타제제)"
        oDr.GURARR(120) = "1014+쉽시성진서폐의보니는"
        oDr.GURARR(121) = "6401+초음파자료"
        oDr.GURARR(122) = "3001+엑스선사진료"
        oDr.GURARR(123) = "4201+조제료"
        oDr.GURARR(124) = "5201+일(이비)검사료"
        oDr.GURARR(125) = "3902+지역선료"

        ' The same text also sits in slots 87, 89 and 233, and slots 131 to 133 share the "6205"
        ' prefix as well. Each copy keeps its own slot, so several sorted lines carry the code
        ' "6205" and point to different GURARR positions.
        oDr.GURARR(126) = "6205+재진료"
        oDr.GURARR(127) = "7101+침마취치료" ' 1
        oDr.GURARR(128) = "7101+침마취치료" ' 2
        oDr.GURARR(129) = "7102+국부마취치료"

        oDr.GURARR(130) = "6204+추결건부지계질향"
        oDr.GURARR(131) = "6205+추결건부비고탱향" ' 1
        oDr.GURARR(132) = "6205+추결건부비고낙차(" '2
        oDr.GURARR(133) = "6205+추결건부비고탱향"
        oDr.GURARR(134) = "6206+추결건부지선"
        oDr.GURARR(135) = "6207+추결건부자기치료"
        oDr.GURARR(136) = "6208+추결건부전기치료" ' 1
        oDr.GURARR(137) = "6208+추결건부전기치료" ' 2
        oDr.GURARR(138) = "6209+추결건부성축" '1
        oDr.GURARR(139) = "6209+추결건부성축" '2


        oDr.GURARR(140) = "8101+약손질료"
        ' This entry has no code prefix. The four characters taken for GURARR코드정렬 come from the
        ' description and its padding, not from digits, and it is sorted by those characters
        ' alongside the coded entries.
        oDr.GURARR(141) = "취소료"
        oDr.GURARR(142) = "2101+의지적소견서"
        oDr.GURARR(143) = "6901+진폐건점치유촬열치" '1
        oDr.GURARR(144) = "6901+진폐건점치유촬열치" '2
        oDr.GURARR(145) = "5101+기소치료"
        oDr.GURARR(146) = "9101+약술방침"
        oDr.GURARR(147) = "1014+추장쇼어지본지"
        oDr.GURARR(148) = "5101+인슐린주사료"
        oDr.GURARR(149) = "3101+검사비"
        oDr.GURARR(150) = "2101+예정촬영"
        oDr.GURARR(151) = "4201+처방조제료"
        oDr.GURARR(152) = "2101+엑스선상해"  '1
        oDr.GURARR(153) = "2101+엑스선상해"  '2
        oDr.GURARR(154) = "2101+일단건아초료치료" '1
        oDr.GURARR(155) = "2101+일단건아초료치료" '2
        oDr.GURARR(156) = "2101+력청진단"
        oDr.GURARR(157) = "2101+의지적소견서"
        oDr.GURARR(158) = "1001+관리료"
        oDr.GURARR(159) = "2101+전전산촬영"
        oDr.GURARR(160) = "1304+일단건아초료치료" '1
        oDr.GURARR(161) = "1012+일단건아초료치료" '2
        oDr.GURARR(162) = "2101+혹단지요법(1)"
        oDr.GURARR(163) = "2101+혹단지요법(2)"
        oDr.GURARR(164) = "2101+토축수"
        oDr.GURARR(165) = "2101+입수"
        oDr.GURARR(166) = "5101+사"
        oDr.GURARR(167) = "2101+사"
        oDr.GURARR(168) = "5503+상"
        oDr.GURARR(169) = "6102+기골"
        oDr.GURARR(170) = "5101+수수술대"
        oDr.GURARR(171) = "2101+수술ED"
        oDr.GURARR(172) = "1018+기낭소농장촬열치" '1
        oDr.GURARR(173) = "1018+기낭소농장촬열치" '2
        oDr.GURARR(174) = "5101+제창포합흔도"
        oDr.GURARR(175) = "5101+출혈"
        oDr.GURARR(176) = "2101+처방조제료"
        oDr.GURARR(177) = "2101+력청진단"   '1
        oDr.GURARR(178) = "2101+력청진단"   '2
        ' Its prefix "0100" is smaller than every other four-digit prefix in the table, so it
        ' comes before every other coded entry after sorting. The GURARR인덱스정렬 line that matches it
        ' holds 179.
        oDr.GURARR(179) = "0100*소독"
        oDr.GURARR(180) = "5101+변처리"
        oDr.GURARR(181) = "5101+(전한)소독료"
        oDr.GURARR(182) = "5101+(후한)소독료"
        oDr.GURARR(183) = "3000+검사료"
        oDr.GURARR(184) = "3000+검사비(침)"
        oDr.GURARR(185) = "5101+처치료"
        oDr.GURARR(186) = "2101+사진촬영"     '1
        oDr.GURARR(187) = "2101+사진촬영"     '2
        oDr.GURARR(188) = "2101+사진촬영"     '3
        oDr.GURARR(189) = "4201+처방조제료"     '1
        oDr.GURARR(190) = "4201+처방조제료"     '2
        oDr.GURARR(191) = "2101+혹단지진진진"
        oDr.GURARR(192) = "2101+이검정촬영"
        oDr.GURARR(193) = "2101+폐의백검사"
        oDr.GURARR(194) = "2101+흉부관절폐쇄쇄"
        oDr.GURARR(195) = "2101+흉부관절폐쇄쇄"
        oDr.GURARR(196) = "2101+해흉진부촬영"
        oDr.GURARR(197) = "1305+지도상담료"
        oDr.GURARR(198) = "2101+작업현장출현"
        oDr.GURARR(199) = "2101+지역사업참참출활경화회"
        oDr.GURARR(200) = "6102+기일속쇠지통기본지"
        oDr.GURARR(201) = "6101+력청진력계열"
        oDr.GURARR(202) = "4201+력청진력공역역"
        oDr.GURARR(203) = "1305+작업현장상해"
        oDr.GURARR(204) = "5101+근기여촬열업업"
        oDr.GURARR(205) = "1018+상진쇠통촬촬촬열"
        oDr.GURARR(206) = "6101+력청진력계권"
        oDr.GURARR(207) = "3102+처방조제료"
        oDr.GURARR(208) = "3101+처방조제료"
        oDr.GURARR(209) = "3101+력청진력계바"
        oDr.GURARR(210) = "2101+업영력업기진지바진"
        oDr.GURARR(211) = "1702+전전진세"
        oDr.GURARR(212) = "5004+토진"
        oDr.GURARR(213) = "8141+도구실질질흔도"
        oDr.GURARR(214) = "8104+네비대진상신학거거"
        oDr.GURARR(215) = "6101+처방조제료"
        oDr.GURARR(216) = "1298+사진탈치"
        oDr.GURARR(217) = "8121+가두지단초진"
        oDr.GURARR(218) = "1901+취소료"
        oDr.GURARR(219) = "7101+력청진력계권"
        oDr.GURARR(220) = "3102+처방조제료"
        oDr.GURARR(221) = "3101+력청진력계바"
        oDr.GURARR(222) = "6101+재진료(이학)" ' 1
        oDr.GURARR(223) = "6101+재진료(이학)" ' 2
        oDr.GURARR(224) = "7101+정관동신치료" ' 1
        oDr.GURARR(225) = "7101+정관동신치료" ' 2
        oDr.GURARR(226) = "7203+엑스선사진료" ' 1
        oDr.GURARR(227) = "7203+엑스선사진료" ' 2
        oDr.GURARR(228) = "8141+수지술수술지혈법"
        oDr.GURARR(229) = "4609+일상심치료"
        oDr.GURARR(230) = "8104+한방재웅완"
        oDr.GURARR(231) = "6101+처방조제료"
        oDr.GURARR(232) = "6201+사진료"
        oDr.GURARR(233) = "6205+재진료"
        oDr.GURARR(234) = "7101+안심치료"             '1
        oDr.GURARR(235) = "7101+안심치료"           '2
        oDr.GURARR(236) = "7101+추결건부자소제주치료" ' 1
        oDr.GURARR(237) = "7101+추결건부자소제주치료" ' 2
        oDr.GURARR(238) = "5570+추결건부다달거건" ' 1
        oDr.GURARR(239) = "5570+추결건부다달거건" ' 2
        oDr.GURARR(240) = "9101+유희진전류치료-부분"   '1
        oDr.GURARR(241) = "9101+유희진전류치료-부분"  '2
        oDr.GURARR(242) = "6110+소협력겐전촬"
        oDr.GURARR(243) = "7101+소선치료" ' 1
        oDr.GURARR(244) = "7101+소선치료" ' 2
        oDr.GURARR(245) = "6101+력청치료"
        oDr.GURARR(246) = "6101+발격치료" ' 1
        oDr.GURARR(247) = "6101+발격치료" ' 2
        oDr.GURARR(248) = "6201+족상치료"   '1
        oDr.GURARR(249) = "6201+족상치료"   '2
        oDr.GURARR(250) = "6101+대격력치료"
        oDr.GURARR(251) = "6101+지지치료" ' 1
        oDr.GURARR(252) = "6101+지지치료" ' 2
        oDr.GURARR(253) = "7101+견체치료" ' 1
        oDr.GURARR(254) = "7101+견체치료" ' 2
        oDr.GURARR(255) = "7101+도구실기조성질흔도"
        oDr.GURARR(256) = "6201+재진료"  ' 1
        oDr.GURARR(257) = "7101+도구실기조성질흔도" ' 2
        oDr.GURARR(258) = "6101+치료치료"
        oDr.GURARR(259) = "6101+맷언힙치료" '1
        oDr.GURARR(260) = "6101+맷언힙치료" '2
        oDr.GURARR(261) = "7111+지간석거"
        oDr.GURARR(262) = "5501+가산료"
        oDr.GURARR(263) = "6101+처방조제료"
        oDr.GURARR(264) = "6203+도구실기조성질흔도"
        oDr.GURARR(265) = "6201+력청치료" ' 1
        oDr.GURARR(266) = "6201+력청치료" ' 2
        oDr.GURARR(267) = "6203+성격장성요산성관관관료"
        oDr.GURARR(268) = "6201+치료료"
        oDr.GURARR(269) = "7101+수지치료" ' 1
        oDr.GURARR(270) = "7101+수지치료" ' 2
        oDr.GURARR(271) = "6201+폐쇄쇄지질지질료"
        oDr.GURARR(272) = "6201+수지주주치료" ' 1
        oDr.GURARR(273) = "6201+수지주주치료" ' 2
        oDr.GURARR(274) = "6201+추결건부지계질향"
        oDr.GURARR(275) = "6201+추결건부척주" ' 1
        oDr.GURARR(276) = "6201+추결건부척주" ' 2
        oDr.GURARR(277) = "6202+건부지계질치료"   '1
        oDr.GURARR(278) = "6202+건부지계질치료"   '2
        oDr.GURARR(279) = "6202+추결건부자추전치료" '1
        oDr.GURARR(280) = "6202+추결건부자추전치료" '2
        oDr.GURARR(281) = "7101+추결건부자추후치료" '1
        oDr.GURARR(282) = "7101+추결건부자추후치료" '2
        oDr.GURARR(283) = "2103+X선사진료"
        oDr.GURARR(284) = "5103+주사료(피내피하근육)"
        oDr.GURARR(285) = "7101+소선치료"   '1
        oDr.GURARR(286) = "7101+소선치료"   '2
        oDr.GURARR(287) = "2105+상병발급경비"
        oDr.GURARR(288) = "5101+수지주주치료"   '1
        oDr.GURARR(289) = "5101+수지주주치료"   '2
        oDr.GURARR(290) = "5101+외과수술료" ' 1
        oDr.GURARR(291) = "5101+외과수술료" ' 2
        oDr.GURARR(292) = "2101+상해진단료" ' 1
        oDr.GURARR(293) = "2101+상해진단료" ' 2
        oDr.GURARR(294) = "5101+관수술료" ' 1
        oDr.GURARR(295) = "2101+관상해진단료" '2
        oDr.GURARR(296) = "5101+처방의조건칭건"
        oDr.GURARR(297) = "5101+성대도액요법"   '1
        oDr.GURARR(298) = "5101+성대도액요법"   '2
        oDr.GURARR(299) = "3102+검사비"
        oDr.GURARR(300) = "6201+치료료"
        oDr.GURARR(301) = "8102+수지질술치료" ' 1
        oDr.GURARR(302) = "8102+수지질술치료" ' 2
        oDr.GURARR(303) = "7101+처방조제료"
        oDr.GURARR(304) = "3102+검사의료"
        oDr.GURARR(305) = "5004+접수료"
        oDr.GURARR(306) = "6504+사소촬열치료"
        oDr.GURARR(307) = "6105+사추장전병료"
        oDr.GURARR(308) = "6511+사추장전병료"
        oDr.GURARR(309) = "5102+사추장전병료"
        oDr.GURARR(310) = "6103+사검사료"
        oDr.GURARR(311) = "5102+사료료"

        ' Most prefixes in this group start with 0 or 1, while most of the table starts with 2 or
        ' higher. These slots therefore move near the front of the sorted arrays, even though they
        ' sit late in GURARR.
        oDr.GURARR(312) = "1055+사진촬영(면책)(폐)"
        oDr.GURARR(313) = "0774+사진촬영(면책)(서야)"
        oDr.GURARR(314) = "0927+사진촬영(면책)(서관)"
        oDr.GURARR(315) = "1018+사진촬영(폐야촬영" ' 1
        oDr.GURARR(316) = "1018+사진촬영(폐야촬영" ' 2
        oDr.GURARR(317) = "0773+사진촬영(면책)(위 역..)"
        oDr.GURARR(318) = "0927+사진촬영(면책)(관상동..)"
        oDr.GURARR(319) = "0287+정도의가통계작료용"
        oDr.GURARR(320) = "2404+사진촬영(면책)(식도..)"
        oDr.GURARR(321) = "0354+사진촬영(면책)(관동..)"
        oDr.GURARR(322) = "0354+사진촬영(면책)(ERCP..)"

        '1ea 5101 사혈법 08월11일추가
        oDr.GURARR(323) = "5101+사혈법"
        oDr.GURARR(324) = "6603+사추지술"
        oDr.GURARR(325) = "3101+간병비"
        oDr.GURARR(326) = "3102+관찰비지시"
        oDr.GURARR(327) = "5101+사추집법혈"
        oDr.GURARR(328) = "6201+사추수지치료"
        oDr.GURARR(329) = "2101+사추엑스선"
        oDr.GURARR(330) = "6504+사추장전병료"
        oDr.GURARR(331) = "5502+사추야간가산료"
        oDr.GURARR(332) = "6502+사추외상후증세처치"
        oDr.GURARR(333) = ""
        oDr.GURARR(334) = ""
        oDr.GURARR(335) = "6104+초음파"
        '세부 명세 기입이 가능한 임의 건강진단--2011년9월28일추가
        oDr.GURARR(336) = "8001"
        ' These entries hold only a code, so the first four characters are the whole text and
        ' GURARR코드정렬 gets exactly "8002". No other entry starts with 800 or 8010, so codes 8001 to
        ' 8010 stay next to each other after sorting.
        oDr.GURARR(337) = "8002"
        oDr.GURARR(338) = "8003"
        oDr.GURARR(339) = "8004"
        oDr.GURARR(340) = "8005"
        oDr.GURARR(341) = "8006"
        oDr.GURARR(342) = "8007"
        oDr.GURARR(343) = "8008"
        oDr.GURARR(344) = "8009"
        oDr.GURARR(345) = "8010"

        oDr.GURARR(346) = "6110+사추수지치료"
        oDr.GURARR(347) = "0310+술술수술강화시술본(사추)"
        oDr.GURARR(348) = "0990+술술의출력지환재료본(사추)"
        oDr.GURARR(349) = "5010+술술의출력지환재료본(사추"
        oDr.GURARR(350) = ""
        oDr.GURARR(351) = ""
        oDr.GURARR(352) = ""
        oDr.GURARR(353) = "1011+초음파검진진료소조영관장검사료"
        oDr.GURARR(354) = "1012+초음파검진진료소조영관장검사료"
        oDr.GURARR(355) = "5003+초진료"
        oDr.GURARR(356) = "6102+요법료"
        ' Every slot from here to 700 is set to blank. These writes overwrite whatever the slots
        ' held before, so nothing left over in them reaches the sort.
        oDr.GURARR(357) = ""
        oDr.GURARR(358) = ""
        oDr.GURARR(359) = ""
        oDr.GURARR(360) = ""
        oDr.GURARR(361) = ""
        oDr.GURARR(362) = ""
        oDr.GURARR(363) = ""
        oDr.GURARR(364) = ""
        oDr.GURARR(365) = ""
        oDr.GURARR(366) = ""
        oDr.GURARR(367) = ""
        oDr.GURARR(368) = ""
        oDr.GURARR(369) = ""
        oDr.GURARR(370) = ""
        oDr.GURARR(371) = ""
        oDr.GURARR(372) = ""
        oDr.GURARR(373) = ""
        oDr.GURARR(374) = ""
        oDr.GURARR(375) = ""
        oDr.GURARR(376) = ""
        oDr.GURARR(377) = ""
        oDr.GURARR(378) = ""
        oDr.GURARR(379) = ""
        oDr.GURARR(380) = ""
        oDr.GURARR(381) = ""
        oDr.GURARR(382) = ""
        oDr.GURARR(383) = ""
        oDr.GURARR(384) = ""
        oDr.GURARR(385) = ""
        oDr.GURARR(386) = ""
        oDr.GURARR(387) = ""
        oDr.GURARR(388) = ""
        oDr.GURARR(389) = ""
        oDr.GURARR(390) = ""
        oDr.GURARR(391) = ""
        oDr.GURARR(392) = ""
        oDr.GURARR(393) = ""
        oDr.GURARR(394) = ""
        oDr.GURARR(395) = ""
        oDr.GURARR(396) = ""
        oDr.GURARR(397) = ""
        oDr.GURARR(398) = ""
        oDr.GURARR(399) = ""
        oDr.GURARR(400) = ""
        oDr.GURARR(401) = ""
        oDr.GURARR(402) = ""
        oDr.GURARR(403) = ""
        oDr.GURARR(404) = ""
        oDr.GURARR(405) = ""
        oDr.GURARR(406) = ""
        oDr.GURARR(407) = ""
        oDr.GURARR(408) = ""
        oDr.GURARR(409) = ""
        oDr.GURARR(410) = ""
        oDr.GURARR(411) = ""
        oDr.GURARR(412) = ""
        oDr.GURARR(413) = ""
        oDr.GURARR(414) = ""
        oDr.GURARR(415) = ""
        oDr.GURARR(416) = ""
        oDr.GURARR(417) = ""
        oDr.GURARR(418) = ""
        oDr.GURARR(419) = ""
        oDr.GURARR(420) = ""
        oDr.GURARR(421) = ""
        oDr.GURARR(422) = ""
        oDr.GURARR(423) = ""
        oDr.GURARR(424) = ""
        oDr.GURARR(425) = ""
        oDr.GURARR(426) = ""
        oDr.GURARR(427) = ""
        oDr.GURARR(428) = ""
        oDr.GURARR(429) = ""
        oDr.GURARR(430) = ""
        oDr.GURARR(431) = ""
        oDr.GURARR(432) = ""
        oDr.GURARR(433) = ""
        oDr.GURARR(434) = ""
        oDr.GURARR(435) = ""
        oDr.GURARR(436) = ""
        oDr.GURARR(437) = ""
        oDr.GURARR(438) = ""
        oDr.GURARR(439) = ""
        oDr.GURARR(440) = ""
        oDr.GURARR(441) = ""
        oDr.GURARR(442) = ""
        oDr.GURARR(443) = ""
        oDr.GURARR(444) = ""
        oDr.GURARR(445) = ""
        oDr.GURARR(446) = ""
        oDr.GURARR(447) = ""
        oDr.GURARR(448) = ""
        oDr.GURARR(449) = ""
        oDr.GURARR(450) = ""
        oDr.GURARR(451) = ""
        oDr.GURARR(452) = ""
        oDr.GURARR(453) = ""
        oDr.GURARR(454) = ""
        oDr.GURARR(455) = ""
        oDr.GURARR(456) = ""
        oDr.GURARR(457) = ""
        oDr.GURARR(458) = ""
        oDr.GURARR(459) = ""
        oDr.GURARR(460) = ""
        oDr.GURARR(461) = ""
        oDr.GURARR(462) = ""
        oDr.GURARR(463) = ""
        oDr.GURARR(464) = ""
        oDr.GURARR(465) = ""
        oDr.GURARR(466) = ""
        oDr.GURARR(467) = ""
        oDr.GURARR(468) = ""
        oDr.GURARR(469) = ""
        oDr.GURARR(470) = ""
        oDr.GURARR(471) = ""
        oDr.GURARR(472) = ""
        oDr.GURARR(473) = ""
        oDr.GURARR(474) = ""
        oDr.GURARR(475) = ""
        oDr.GURARR(476) = ""
        oDr.GURARR(477) = ""
        oDr.GURARR(478) = ""
        oDr.GURARR(479) = ""
        oDr.GURARR(480) = ""
        oDr.GURARR(481) = ""
        oDr.GURARR(482) = ""
        oDr.GURARR(483) = ""
        oDr.GURARR(484) = ""
        oDr.GURARR(485) = ""
        oDr.GURARR(486) = ""
        oDr.GURARR(487) = ""
        oDr.GURARR(488) = ""
        oDr.GURARR(489) = ""
        oDr.GURARR(490) = ""
        oDr.GURARR(491) = ""
        oDr.GURARR(492) = ""
        oDr.GURARR(493) = ""
        oDr.GURARR(494) = ""
        oDr.GURARR(495) = ""
        oDr.GURARR(496) = ""
        oDr.GURARR(497) = ""
        oDr.GURARR(498) = ""
        oDr.GURARR(499) = ""
        oDr.GURARR(500) = ""
        oDr.GURARR(501) = ""
        oDr.GURARR(502) = ""
        oDr.GURARR(503) = ""
        oDr.GURARR(504) = ""
        oDr.GURARR(505) = ""
        oDr.GURARR(506) = ""
        oDr.GURARR(507) = ""
        oDr.GURARR(508) = ""
        oDr.GURARR(509) = ""
        oDr.GURARR(510) = ""
        oDr.GURARR(511) = ""
        oDr.GURARR(512) = ""
        oDr.GURARR(513) = ""
        oDr.GURARR(514) = ""
        oDr.GURARR(515) = ""
        oDr.GURARR(516) = ""
        oDr.GURARR(517) = ""
        oDr.GURARR(518) = ""
        oDr.GURARR(519) = ""
        oDr.GURARR(520) = ""
        oDr.GURARR(521) = ""
        oDr.GURARR(522) = ""
        oDr.GURARR(523) = ""
        oDr.GURARR(524) = ""
        oDr.GURARR(525) = ""
        oDr.GURARR(526) = ""
        oDr.GURARR(527) = ""
        oDr.GURARR(528) = ""
        oDr.GURARR(529) = ""
        oDr.GURARR(530) = ""
        oDr.GURARR(531) = ""
        oDr.GURARR(532) = ""
        oDr.GURARR(533) = ""
        oDr.GURARR(534) = ""
        oDr.GURARR(535) = ""
        oDr.GURARR(536) = ""
        oDr.GURARR(537) = ""
        oDr.GURARR(538) = ""
        oDr.GURARR(539) = ""
        oDr.GURARR(540) = ""
        oDr.GURARR(541) = ""
        oDr.GURARR(542) = ""
        oDr.GURARR(543) = ""
        oDr.GURARR(544) = ""
        oDr.GURARR(545) = ""
        oDr.GURARR(546) = ""
        oDr.GURARR(547) = ""
        oDr.GURARR(548) = ""
        oDr.GURARR(549) = ""
        oDr.GURARR(550) = ""
        oDr.GURARR(551) = ""
        oDr.GURARR(552) = ""
        oDr.GURARR(553) = ""
        oDr.GURARR(554) = ""
        oDr.GURARR(555) = ""
        oDr.GURARR(556) = ""
        oDr.GURARR(557) = ""
        oDr.GURARR(558) = ""
        oDr.GURARR(559) = ""
        oDr.GURARR(560) = ""
        oDr.GURARR(561) = ""
        oDr.GURARR(562) = ""
        oDr.GURARR(563) = ""
        oDr.GURARR(564) = ""
        oDr.GURARR(565) = ""
        oDr.GURARR(566) = ""
        oDr.GURARR(567) = ""
        oDr.GURARR(568) = ""
        oDr.GURARR(569) = ""
        oDr.GURARR(570) = ""
        oDr.GURARR(571) = ""
        oDr.GURARR(572) = ""
        oDr.GURARR(573) = ""
        oDr.GURARR(574) = ""
        oDr.GURARR(575) = ""
        oDr.GURARR(576) = ""
        oDr.GURARR(577) = ""
        oDr.GURARR(578) = ""
        oDr.GURARR(579) = ""
        oDr.GURARR(580) = ""
        oDr.GURARR(581) = ""
        oDr.GURARR(582) = ""
        oDr.GURARR(583) = ""
        oDr.GURARR(584) = ""
        oDr.GURARR(585) = ""
        oDr.GURARR(586) = ""
        oDr.GURARR(587) = ""
        oDr.GURARR(588) = ""
        oDr.GURARR(589) = ""
        oDr.GURARR(590) = ""
        oDr.GURARR(591) = ""
        oDr.GURARR(592) = ""
        oDr.GURARR(593) = ""
        oDr.GURARR(594) = ""
        oDr.GURARR(595) = ""
        oDr.GURARR(596) = ""
        oDr.GURARR(597) = ""
        oDr.GURARR(598) = ""
        oDr.GURARR(599) = ""
        oDr.GURARR(600) = ""
        oDr.GURARR(601) = ""
        oDr.GURARR(602) = ""
        oDr.GURARR(603) = ""
        oDr.GURARR(604) = ""
        oDr.GURARR(605) = ""
        oDr.GURARR(606) = ""
        oDr.GURARR(607) = ""
        oDr.GURARR(608) = ""
        oDr.GURARR(609) = ""
        oDr.GURARR(610) = ""
        oDr.GURARR(611) = ""
        oDr.GURARR(612) = ""
        oDr.GURARR(613) = ""
        oDr.GURARR(614) = ""
        oDr.GURARR(615) = ""
        oDr.GURARR(616) = ""
        oDr.GURARR(617) = ""
        oDr.GURARR(618) = ""
        oDr.GURARR(619) = ""
        oDr.GURARR(620) = ""
        oDr.GURARR(621) = ""
        oDr.GURARR(622) = ""
        oDr.GURARR(623) = ""
        oDr.GURARR(624) = ""
        oDr.GURARR(625) = ""
        oDr.GURARR(626) = ""
        oDr.GURARR(627) = ""
        oDr.GURARR(628) = ""
        oDr.GURARR(629) = ""
        oDr.GURARR(630) = ""
        oDr.GURARR(631) = ""
        oDr.GURARR(632) = ""
        oDr.GURARR(633) = ""
        oDr.GURARR(634) = ""
        oDr.GURARR(635) = ""
        oDr.GURARR(636) = ""
        oDr.GURARR(637) = ""
        oDr.GURARR(638) = ""
        oDr.GURARR(639) = ""
        oDr.GURARR(640) = ""
        oDr.GURARR(641) = ""
        oDr.GURARR(642) = ""
        oDr.GURARR(643) = ""
        oDr.GURARR(644) = ""
        oDr.GURARR(645) = ""
        oDr.GURARR(646) = ""
        oDr.GURARR(647) = ""
        oDr.GURARR(648) = ""
        oDr.GURARR(649) = ""
        oDr.GURARR(650) = ""
        oDr.GURARR(651) = ""
        oDr.GURARR(652) = ""
        oDr.GURARR(653) = ""
        oDr.GURARR(654) = ""
        oDr.GURARR(655) = ""
        oDr.GURARR(656) = ""
        oDr.GURARR(657) = ""
        oDr.GURARR(658) = ""
        oDr.GURARR(659) = ""
        oDr.GURARR(660) = ""
        oDr.GURARR(661) = ""
        oDr.GURARR(662) = ""
        oDr.GURARR(663) = ""
        oDr.GURARR(664) = ""
        oDr.GURARR(665) = ""
        oDr.GURARR(666) = ""
        oDr.GURARR(667) = ""
        oDr.GURARR(668) = ""
        oDr.GURARR(669) = ""
        oDr.GURARR(670) = ""
        oDr.GURARR(671) = ""
        oDr.GURARR(672) = ""
        oDr.GURARR(673) = ""
        oDr.GURARR(674) = ""
        oDr.GURARR(675) = ""
        oDr.GURARR(676) = ""
        oDr.GURARR(677) = ""
        oDr.GURARR(678) = ""
        oDr.GURARR(679) = ""
        oDr.GURARR(680) = ""
        oDr.GURARR(681) = ""
        oDr.GURARR(682) = ""
        oDr.GURARR(683) = ""
        oDr.GURARR(684) = ""
        oDr.GURARR(685) = ""
        oDr.GURARR(686) = ""
        oDr.GURARR(687) = ""
        oDr.GURARR(688) = ""
        oDr.GURARR(689) = ""
        oDr.GURARR(690) = ""
        oDr.GURARR(691) = ""
        oDr.GURARR(692) = ""
        oDr.GURARR(693) = ""
        oDr.GURARR(694) = ""
        oDr.GURARR(695) = ""
        oDr.GURARR(696) = ""
        oDr.GURARR(697) = ""
        oDr.GURARR(698) = ""
        oDr.GURARR(699) = ""
        ' This is the last slot written here. The loops below read up to config.x계정최대인덱스 instead,
        ' so only slots up to that value take part in the sort.
        oDr.GURARR(700) = ""

        ' Working array for the sort, sized 0 to config.x계정최대인덱스 so that its positions match
        ' GURARR's slot numbers. Element 0 is never assigned and stays Nothing.
        Dim RGUR(config.x계정최대인덱스) As String

        ' Builds one sortable key per slot: the entry brought to a 15-character width by ASPACE,
        ' followed by three characters from drSTR for the slot number. For slot 20, the key begins
        ' with "5001+접수료" and ends with the three characters drSTR gives for 20. The loop below
        ' reads the code from characters 1 to 4 and the slot from characters 16 to 18, so it
        ' relies on this 15-plus-3 layout. Changing either width means changing those offsets to
        ' match, and three characters are enough only for slot numbers up to 999.
        For II = 1 To config.x계정최대인덱스
            RGUR(II) = ASPACE(oDr.GURARR(II), 15) & drSTR(II, 3)
        Next

        ' Array.Sort on a String array uses the default comparer, which places Nothing before
        ' every string. The never-assigned element 0 therefore stays at index 0, and the sorted
        ' keys fill 1 to config.x계정최대인덱스. Comparison is culture-sensitive and goes character by
        ' character from the left, so codes are ordered by their text rather than their numeric
        ' value. Keys whose entry text is the same are separated by the appended slot text.
        Array.Sort(RGUR)

        ' Splits each sorted key back apart, so line II of both output arrays describes the II-th
        ' key in sorted order. Both arrays are filled in the same pass and stay in step.
        For II = 1 To config.x계정최대인덱스
            ' The first four characters of the key are the entry's own leading text. This gives
            ' "5001" for slot 20, "502+" for slot 5 and "5031" for slots 1 to 4.
            oDr.GURARR코드정렬(II) = SUBS(RGUR(II), 1, 4)
            ' Characters 16 to 18 are the slot text appended before sorting. drVAL turns it into a
            ' number and CInt stores it as the original GURARR slot. With this,
            ' GURARR(GURARR인덱스정렬(II)) gives back the full entry whose first four characters are
            ' GURARR코드정렬(II).
            oDr.GURARR인덱스정렬(II) = CInt(drVAL(SUBS(RGUR(II), 16, 3), True))
        Next

    End Function

    '-------------------------------------------------------------------------------
End Module
