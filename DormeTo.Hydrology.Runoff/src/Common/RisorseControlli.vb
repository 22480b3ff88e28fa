Namespace My.Resources

    ''' <summary>
    ''' Immagini e testi degli editor degli oggetti: immagini bianche e testi vuoti (vedi Resources.resx).
    ''' </summary>
    Partial Friend Module Resources

        ''' <summary>
        ''' Each image property looks its key up in ResourceManager under resourceCulture and casts
        ''' the result with CType. A key that no culture has gives Nothing. An entry under the key
        ''' that is not a Bitmap makes the cast throw InvalidCastException.
        ''' </summary>
        Friend ReadOnly Property Graf_visualizza() As System.Drawing.Bitmap
            Get
                ' The key is this literal string, not the property name. Renaming the property
                ' leaves the lookup unchanged, but renaming the entry in the resources needs this
                ' string changed too. The default lookup is case-sensitive, so "Graf_visualizza"
                ' and "graf_visualizza" are different keys.
                Return CType(ResourceManager.GetObject("Graf_visualizza", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbn() As System.Drawing.Bitmap
            Get
                ' Same lookup with the key "bbn". Code that draws the returned image gets Nothing,
                ' not an exception, when the entry is missing, so it has to check before use.
                Return CType(ResourceManager.GetObject("bbn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbq() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbq", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbs", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbt", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bby() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bby", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bca() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bca", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bce() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bce", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdj() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdj", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdk", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdm", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' From here the keys carry the "be_" prefix and mixed letter case exactly as written. The
        ''' lookup must match them character for character, so "be_MsgOk16" is found but
        ''' "be_msgok16" is not.
        ''' </summary>
        Friend ReadOnly Property be_MsgAvvisoBlack16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_MsgAvvisoBlack16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_MsgOk16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_MsgOk16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_Restore16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_Restore16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_draw_table16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_draw_table16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_eraser16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_eraser16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_help16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_help16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_info16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_info16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property be_remove_graph16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("be_remove_graph16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("beb", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bec() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bec", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bed", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("beh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bei() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bei", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bej() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bej", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bek() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bek", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bem() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bem", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' Last image property. No property has a backing field, so each get calls GetObject again
        ''' and nothing is kept in the module. A caller that uses an image repeatedly can keep the
        ''' Bitmap it received instead of reading the property each time.
        ''' </summary>
        Friend ReadOnly Property runo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("runo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The string properties use GetString, which needs no cast and returns the text for
        ''' resourceCulture. If resourceCulture is Nothing, the current UI culture is used. A key
        ''' missing from that culture falls back through its parent cultures to the neutral
        ''' resources, and the result is Nothing when none of them has it.
        ''' </summary>
        Friend ReadOnly Property NoPluviogramma() As String
            Get
                ' GetString throws InvalidOperationException when the entry stored under the key
                ' is not a string, for example an image. Moving an image entry to one of these
                ' keys breaks the text property rather than returning Nothing.
                Return ResourceManager.GetString("NoPluviogramma", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The OpzGrafico_ keys differ only in their suffix and its letter case (uF, uI, uJ, uK,
        ''' ua, uh, uo). A key typed with the wrong case therefore finds no entry and returns
        ''' Nothing.
        ''' </summary>
        Friend ReadOnly Property OpzGrafico_cR() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_cR", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The key "OpzGrafico_catBONIFICA" mixes lower and upper case, and the lookup needs it
        ''' exactly as written.
        ''' </summary>
        Friend ReadOnly Property OpzGrafico_catBONIFICA() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_catBONIFICA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_ce() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_ce", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_co() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_co", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uF() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_uF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uI() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_uI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uJ() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_uJ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uK() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_uK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_ua() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_ua", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uh() As String
            Get
                Return ResourceManager.GetString("OpzGrafico_uh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpzGrafico_uo() As String
            Get
                ' Last string property; like the others it returns the looked-up text unchanged.
                ' An empty entry gives an empty string while a missing one gives Nothing, so
                ' callers that concatenate the text or read its Length see different results in
                ' the two cases.
                Return ResourceManager.GetString("OpzGrafico_uo", resourceCulture)
            End Get
        End Property

    End Module

End Namespace
