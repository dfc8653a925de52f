Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzu", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzv", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzw", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzx", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzy", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auzz", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaa", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avab", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avac", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avad", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avae", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaf", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avag", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avah", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avai", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaj", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avak", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture018() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aval", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture019() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avam", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avan", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avao", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avap", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaq", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avar", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avas", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avat", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avau", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avav", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture029() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaw", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avax", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avay", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avaz", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avba", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbb", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbc", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbd", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbe", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture038() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbf", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture039() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbg", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture040() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbh", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbi", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbj", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbk", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbl", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbm", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbn", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbo", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture048() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbp", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture049() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbq", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture050() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbr", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbs", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbt", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbu", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbv", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbw", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbx", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avby", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture058() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avbz", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture059() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avca", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture060() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcb", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcc", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcd", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avce", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcf", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcg", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avch", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avci", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture068() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcj", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture069() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avck", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture070() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcl", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture071() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcm", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcn", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avco", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcp", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture075() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcq", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcr", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture077() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcs", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture078() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avct", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture079() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcu", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture080() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcv", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture081() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcw", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcx", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcy", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture084() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avcz", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture085() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avda", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture086() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdb", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture087() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdc", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture088() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdd", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture089() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avde", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture090() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdf", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture091() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdg", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdh", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture093() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdi", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture094() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdj", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture095() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdk", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture096() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdl", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture097() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdm", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Spreadsheet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Spreadsheet", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture098() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdn", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture099() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdo", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdp", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdq", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdr", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avds", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdt", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdu", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture106() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdv", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture107() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdw", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture108() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdx", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture109() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdy", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture110() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avdz", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avea", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aveb", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avec", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture114() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aved", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture115() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avee", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avef", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture117() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aveg", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture118() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aveh", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture119() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avei", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avej", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avek", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avel", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avem", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture124() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aven", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture125() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aveo", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Picture126() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avep", _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
