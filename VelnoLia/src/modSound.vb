' POS sounds (the sound files are not in the program's files): each plays the nearest system sound.
''' <summary>
''' Sounds of the POS screens: a click on a key, short tunes when a dialog opens, and the
''' information and error sounds of the messages.
''' </summary>
Public Module modSound
    Public Sub KeySound()
        System.Media.SystemSounds.Beep.Play()
    End Sub

    Public Sub Domisol()
        System.Media.SystemSounds.Asterisk.Play()
    End Sub

    Public Sub DoReMi()
        System.Media.SystemSounds.Asterisk.Play()
    End Sub

    Public Sub InfoSound()
        System.Media.SystemSounds.Exclamation.Play()
    End Sub

    Public Sub ErrorSound()
        System.Media.SystemSounds.Hand.Play()
    End Sub
End Module
