Imports system.data.sqlclient
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports dNet

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Replaces xsx with a new ArrayList on every call, so calling it again rebuilds the list
    ''' instead of appending to it; 85 pairs are added in this exact order.
    ''' </summary>
    Private Sub xuv()
        xsx = New ArrayList
        ' Both the first pair and the second pair have an empty code, so neither can be found by
        ' searching for a code.
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", "Próximo"})
        xsx.Add(New String() {"IM", "Matrícula"})
        xsx.Add(New String() {"IF", "Ficha"})
        xsx.Add(New String() {"NO", "Nome"})
        xsx.Add(New String() {"IL", "Tel. Res."})
        xsx.Add(New String() {"IN", "Tel. Cel."})
        xsx.Add(New String() {"PP", "Médico Particular"})
        ' The label CRM also appears under PR, and CPF and Dt. Nasc. are each shared by two codes,
        ' so a label does not identify a single code.
        xsx.Add(New String() {"IS", "CRM"})
        xsx.Add(New String() {"NF", "Fal."})
        xsx.Add(New String() {"PS", "Médico"})
        xsx.Add(New String() {"PR", "CRM"})
        ' This repeats the PS and PR pairs above; ArrayList keeps duplicates, so a search by code
        ' that stops at the first match never reaches these two.
        xsx.Add(New String() {"PS", "Médico"})
        xsx.Add(New String() {"PR", "CRM"})
        xsx.Add(New String() {"PL", "Plano"})
        xsx.Add(New String() {"NR", "Reg. ANS"})
        xsx.Add(New String() {"IT", "Matrícula"})
        xsx.Add(New String() {"IU", "Titular"})
        xsx.Add(New String() {"RA", "CNS"})
        xsx.Add(New String() {"RC", "CPF"})
        xsx.Add(New String() {"BF", "CPF"})
        xsx.Add(New String() {"DA", "Dt. Nasc."})
        xsx.Add(New String() {"NN", "Dt. Nasc."})
        xsx.Add(New String() {"DV", "Dt. Adm. Conv."})
        xsx.Add(New String() {"DE", "Dt. Carteira"})
        ' DD, DW, NV, JN and KL are stored with empty labels.
        xsx.Add(New String() {"DD", ""})
        xsx.Add(New String() {"DW", ""})
        xsx.Add(New String() {"DO", "CID 01"})
        xsx.Add(New String() {"DI", "CID 02"})
        xsx.Add(New String() {"DJ", "CID 03"})
        xsx.Add(New String() {"DK", "CID 04"})
        xsx.Add(New String() {"ON", "Prazo de Autorização"})
        ' Trailing colons, and the trailing space in "Qtd. de ", are part of the stored text.
        xsx.Add(New String() {"OM", "Dt. Autorização:"})
        xsx.Add(New String() {"NQ", "Qtd. de Diárias Aut."})
        xsx.Add(New String() {"OB", "Req. Executor"})
        xsx.Add(New String() {"OH", "DE"})
        xsx.Add(New String() {"OI", "PARA"})
        xsx.Add(New String() {"OJ", "Dt. Autorização:"})
        xsx.Add(New String() {"OK", "Dt. Validade:"})
        xsx.Add(New String() {"OL", "Qtd. de "})
        xsx.Add(New String() {"OD", "Procedimento:"})
        xsx.Add(New String() {"OC", "Plano de Saúde"})
        xsx.Add(New String() {"DX", "GUIA:"})
        ' DX1 to DX5 have three-character codes, so codes are not all two characters long.
        xsx.Add(New String() {"DX1", "GUIA:"})
        xsx.Add(New String() {"DX2", "GUIA:"})
        xsx.Add(New String() {"DX3", "GUIA:"})
        xsx.Add(New String() {"DX4", "GUIA:"})
        xsx.Add(New String() {"DX5", "GUIA:"})
        xsx.Add(New String() {"NV", ""})
        xsx.Add(New String() {"CO", "Matrícula"})
        xsx.Add(New String() {"EO", "Dt. Atendimento"})
        xsx.Add(New String() {"JN", ""})
        xsx.Add(New String() {"KL", ""})
        ' The PACIENTE, SAÍDA, RETORNO labels repeat five times over consecutive codes, from KM
        ' through LA.
        xsx.Add(New String() {"KM", "PACIENTE"})
        xsx.Add(New String() {"KN", "SAÍDA"})
        xsx.Add(New String() {"KO", "RETORNO"})
        xsx.Add(New String() {"KP", "PACIENTE"})
        xsx.Add(New String() {"KQ", "SAÍDA"})
        xsx.Add(New String() {"KR", "RETORNO"})
        xsx.Add(New String() {"KS", "PACIENTE"})
        xsx.Add(New String() {"KT", "SAÍDA"})
        xsx.Add(New String() {"KU", "RETORNO"})
        xsx.Add(New String() {"KV", "PACIENTE"})
        xsx.Add(New String() {"KW", "SAÍDA"})
        xsx.Add(New String() {"KX", "RETORNO"})
        xsx.Add(New String() {"KY", "PACIENTE"})
        xsx.Add(New String() {"KZ", "SAÍDA"})
        xsx.Add(New String() {"LA", "RETORNO"})
        xsx.Add(New String() {"LB", "Carácter do Atendimento"})
        xsx.Add(New String() {"LC", "Tipo de Atend."})
        xsx.Add(New String() {"LD", "Acomodação"})
        xsx.Add(New String() {"LE", "Tipo"})
        xsx.Add(New String() {"LF", "Índice"})
        ' The list ends with twelve pairs whose code and label are both empty, which takes the
        ' count to 85.
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})

    End Sub


#End Region

End Class
