Namespace My.Resources

    '' Properties whose callers stand in the program but whose entries were not in this file; no hidden number
    '' is known for them, so each is looked up under its own property name.
    Partial Friend Module Resources

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 기억() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(기억), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 기억하지않음() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(기억하지않음), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 무료전용프로그램() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(무료전용프로그램), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 전표입력02_입금_GRN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(전표입력02_입금_GRN), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 전표입력02_입금() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(전표입력02_입금), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 백업2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(백업2), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property 복구() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(복구), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property rr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(NameOf(rr), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string.
        '</summary>
        Friend ReadOnly Property MysqlInsert() As String
            Get
                Return ResourceManager.GetString(NameOf(MysqlInsert), resourceCulture)
            End Get
        End Property
    End Module
End Namespace
