Option Strict Off
Option Explicit On

Partial Public Class ItemGet
	Inherits System.Windows.Forms.Form
	
	Private Sub xuw()
        ' When the setting is off, the field is left as it was. When it is on, every call replaces
        ' it with a fresh list, so repeated calls never pile up duplicates.
        If RuntimeConstants.GetBoolean(10920) Then
            xsx = New ArrayList
            ' The blank pair takes index 0, so the 34 real pairs sit at indexes 1 through 34 and
            ' Count is 35.
            xsx.Add(New String() {"", ""})
            xsx.Add(New String() {"EDG", "DK100"})
            xsx.Add(New String() {"FF", "PH"})
            xsx.Add(New String() {"Osang", "FT040"})
            xsx.Add(New String() {"Chase", "CT100"})
            xsx.Add(New String() {"Semoa", "SM040"})
            xsx.Add(New String() {"M-nail", "KFV040"})
            xsx.Add(New String() {"S-tite", "KFC023"})
            xsx.Add(New String() {"Poreta", "CH-T15/17"})
            xsx.Add(New String() {"BS Nail", "BSN18.1"})
            xsx.Add(New String() {"UN-1", "FUN001"})
            xsx.Add(New String() {"System", "FSY010"})
            xsx.Add(New String() {"atec", "C070"})
            xsx.Add(New String() {"JL", "CS01(A)"})
            xsx.Add(New String() {"JS", "CS08(A)"})
            ' From here on, many pairs repeat the same text in both slots, so the two values
            ' cannot be told apart by content.
            xsx.Add(New String() {"보철", "보철"})
            xsx.Add(New String() {"기구", "기구"})
            xsx.Add(New String() {"PSI", "PSI"})
            xsx.Add(New String() {"정림", "정림"})
            xsx.Add(New String() {"Devina", "CS8omni"})
            xsx.Add(New String() {"Wealtec", "Wealtec"})
            xsx.Add(New String() {"Drew&LuK", "Drew&LuK"})
            xsx.Add(New String() {"Dr.Cha", "Dr.Cha"})
            xsx.Add(New String() {"한신", "한신"})
            xsx.Add(New String() {"On Med", "On Med"})
            xsx.Add(New String() {"도메디슨", "도메디슨"})
            xsx.Add(New String() {"AME", "AME"})
            xsx.Add(New String() {"강원", "강원"})
            xsx.Add(New String() {"Tieffki", "Tieffki"})
            xsx.Add(New String() {"DentKorea", "DentKorea"})
            xsx.Add(New String() {"OAT", "OAT"})
            xsx.Add(New String() {"WP", "WP"})
            xsx.Add(New String() {"한성", "한성"})
            xsx.Add(New String() {"Webuckang", "Webuckang"})
            xsx.Add(New String() {"Viva", "Viva"})
        End If
	End Sub
End Class
