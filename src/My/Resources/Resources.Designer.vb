Namespace My.Resources

    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CyraTix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Arrow_DX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Arrow_DX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Arrow_SX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Arrow_SX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Eye_NO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Eye_NO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Eye_SI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Eye_SI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_DEU_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_DEU_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_DEU_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_DEU_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_ENG_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_ENG_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_ENG_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_ENG_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_FRA_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_FRA_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_FRA_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_FRA_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_ITA_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_ITA_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_ITA_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_ITA_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_OLA_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_OLA_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_OLA_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_OLA_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_SPA_100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_SPA_100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Flag_SPA_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Flag_SPA_60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Icona() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Icona", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Link_FACEBOOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Link_FACEBOOK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Link_LINKEDIN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Link_LINKEDIN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Link_RULES() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Link_RULES", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Message() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Message", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_BOLD() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_BOLD", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_EXTRALIGHT() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_EXTRALIGHT", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_HEAVY() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_HEAVY", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_LIGHT() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_LIGHT", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_MEDIUM() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_MEDIUM", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Oswald_REGULAR() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Oswald_REGULAR", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_03", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_04", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_05", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_06", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sfondo_TIPO_07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sfondo_TIPO_07", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Splash", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sunrise() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sunrise", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QUANOTIX_MPI_Sunset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QUANOTIX_MPI_Sunset", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property Firmware_MIN() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Firmware_MIN", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property zvl622_00() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("zvl622_00", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property
    End Module
End Namespace
