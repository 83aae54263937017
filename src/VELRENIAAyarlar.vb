' Keeps five account-code settings as static properties backed by one section of an INI file in
' the application's startup folder. Every get reads its key through INI.Read with "" as the last
' argument, and every set writes the key straight back through INI.Write. Nothing is cached in
' memory, so each access goes to the file.
Imports SOLRETOR

Public Class VELRENIAAyarlar

	''' <summary>
	''' Built once from StartupPath, so the file follows the install folder rather than the current
	''' working directory.
	''' </summary>
	Private Shared _path As String = Application.StartupPath & "\Velrenia.BOS.ini"
	''' <summary>
	''' All five keys live in this one section.
	''' </summary>
	Private Shared _section As String = "Velrenia.BOSFaturaAyarlar"

	Public Shared Property CariKartMuhasebeKodBaslangici As String
		Get
			Return INI.Read(_path, _section, "CARI_KART_MUHASEBE_KOD_BASLANGICI", "")
		End Get
		Set(ByVal value As String)
			INI.Write(_path, _section, "CARI_KART_MUHASEBE_KOD_BASLANGICI", value)
		End Set
	End Property

	Public Shared Property MalzemeAlimlarHesabi As String
		Get
			Return INI.Read(_path, _section, "MALZEME_ALIMLAR_HESABI", "")
		End Get
		Set(ByVal value As String)
			INI.Write(_path, _section, "MALZEME_ALIMLAR_HESABI", value)
		End Set
	End Property

	Public Shared Property MalzemeSatislarHesabi As String
		Get
			Return INI.Read(_path, _section, "MALZEME_SATISLAR_HESABI", "")
		End Get
		Set(ByVal value As String)
			INI.Write(_path, _section, "MALZEME_SATISLAR_HESABI", value)
		End Set
	End Property

	Public Shared Property HizmetAlimlarHesabi As String
		Get
			Return INI.Read(_path, _section, "HIZMET_ALIMLAR_HESABI", "")
		End Get
		Set(ByVal value As String)
			INI.Write(_path, _section, "HIZMET_ALIMLAR_HESABI", value)
		End Set
	End Property

	Public Shared Property HizmetSatislarHesabi As String
		Get
			Return INI.Read(_path, _section, "HIZMET_SATISLAR_HESABI", "")
		End Get
		Set(ByVal value As String)
			INI.Write(_path, _section, "HIZMET_SATISLAR_HESABI", value)
		End Set
	End Property

End Class
