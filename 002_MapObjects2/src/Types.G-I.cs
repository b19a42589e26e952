/*
 * Declares two sets of fixed int codes, one for geographic coordinate systems and one for
 * geographic transformations, along with COM interop declarations for a group renderer class and a
 * chart renderer interface. Every enum member has an explicit value, and converting a member to
 * int yields exactly that number. Neither the position of a member in the list nor its name
 * changes that number. Transformation member names reuse the coordinate system names, sometimes in
 * a shortened spelling, as source and target, so a caller can pair the two enums by reading the
 * names. GroupRendererClass forwards Add and Remove to the native object, and IMoChartRenderer
 * exposes an indexed Color property through a get and set pair that share one DispId.
 */
namespace MapObjects2 {
    /// <summary>
    /// This GUID ties the enum to its definition in the native type library. Leave it unchanged so
    /// the enum stays matched to the library it was imported from.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("9B0F9E67-DDCF-11D1-AF16-006097DA3688")]
    public enum GeographicCoordSysConstants {
        
        /// <summary>
        /// Every value in this enum is explicit and the lowest is 4001, so no member equals 0.
        /// default(GeographicCoordSysConstants), or an unassigned field of this type, holds 0,
        /// which names no coordinate system here.
        /// </summary>
        moGeoCS_Airy1830 = 4001,
        
        moGeoCS_ModifiedAiry = 4002,
        
        /// <summary>
        /// Declaration order does not follow value order. This member is listed second, but its
        /// value 4122 places it after Greek (4120) and GGRS1987 (4121) and before KKJ (4123) in the
        /// value-sorted array that Enum.GetValues returns.
        /// </summary>
        moGeoCS_ATS1977 = 4122,
        
        moGeoCS_Australian = 4003,
        
        moGeoCS_Bessel1841 = 4004,
        
        moGeoCS_ModifiedBessel = 4005,
        
        moGeoCS_BesselNamibia = 4006,
        
        moGeoCS_Clarke1858 = 4007,
        
        moGeoCS_Clarke1866 = 4008,
        
        moGeoCS_Clarke1866Michigan = 4009,
        
        /// <summary>
        /// The unsuffixed Clarke1880 has 4034, above the suffixed variants declared after it (4010
        /// to 4014), so sorting by name and sorting by value put these members in different orders.
        /// </summary>
        moGeoCS_Clarke1880 = 4034,
        
        moGeoCS_Clarke1880Arc = 4013,
        
        moGeoCS_Clarke1880Benoit = 4010,
        
        moGeoCS_Clarke1880IGN = 4011,
        
        moGeoCS_Clarke1880RGS = 4012,
        
        moGeoCS_Clarke1880SGA = 4014,
        
        moGeoCS_Everest1830 = 4015,
        
        moGeoCS_Everest1967 = 4016,
        
        moGeoCS_Everest1975 = 4017,
        
        moGeoCS_ModifiedEverest = 4018,
        
        /// <summary>
        /// 4030 is not used in the 4001 to 4036 run, which goes from WarOffice (4029) straight to
        /// this 4031.
        /// </summary>
        moGeoCS_GEM10C = 4031,
        
        moGeoCS_GRS1967 = 4036,
        
        moGeoCS_GRS1980 = 4019,
        
        moGeoCS_Helmert1906 = 4020,
        
        moGeoCS_Indonesian = 4021,
        
        moGeoCS_International1927 = 4022,
        
        moGeoCS_International1967 = 4023,
        
        moGeoCS_Krasovsky1940 = 4024,
        
        moGeoCS_NWL9D = 4025,
        
        moGeoCS_OSU1986F = 4032,
        
        moGeoCS_OSU1991A = 4033,
        
        /// <summary>
        /// 4026 is not used, and the run goes from NWL9D (4025) to this 4027. Casting 4026 to the
        /// enum still compiles and runs, but Enum.IsDefined returns false and ToString returns the
        /// digits rather than a name.
        /// </summary>
        moGeoCS_Plessis1817 = 4027,
        
        /// <summary>
        /// Two members start with Authalicsphere, this one at 4035 and AuthalicsphereARCINFO at
        /// 37008. A prefix or StartsWith match on member names returns both, so look members up by
        /// their full name.
        /// </summary>
        moGeoCS_Authalicsphere = 4035,
        
        moGeoCS_Struve1860 = 4028,
        
        moGeoCS_WarOffice = 4029,
        
        /// <summary>
        /// From here the codes jump to the 37xxx band. Don't fill gaps in a band with new values
        /// unless the native library defines them, because an unknown code is rejected or misread
        /// natively.
        /// </summary>
        moGeoCS_WGS1966 = 37001,
        
        moGeoCS_Fischer1960 = 37002,
        
        moGeoCS_Fischer1968 = 37003,
        
        moGeoCS_ModifiedFischer = 37004,
        
        moGeoCS_Hough1960 = 37005,
        
        /// <summary>
        /// ModifiedEverest (4018) and this ModifiedEverest1969 lie in different bands. Their names
        /// differ only by the year suffix, but their values are over 30000 apart.
        /// </summary>
        moGeoCS_ModifiedEverest1969 = 37006,
        
        moGeoCS_Walbeck = 37007,
        
        moGeoCS_AuthalicsphereARCINFO = 37008,
        
        /// <summary>
        /// A second run starts here. From Adindan down to Zanderij, members are listed roughly by
        /// name, not by value, so where a new member is placed says nothing about the number it
        /// needs. Take each value from its own initializer.
        /// </summary>
        moGeoCS_Adindan = 4201,
        
        moGeoCS_Afgooye = 4205,
        
        moGeoCS_Agadez = 4206,
        
        moGeoCS_AGD1966 = 4202,
        
        moGeoCS_AGD1984 = 4203,
        
        moGeoCS_AinElAbd1970 = 4204,
        
        moGeoCS_Amersfoort = 4289,
        
        moGeoCS_Aratu = 4208,
        
        moGeoCS_Arc1950 = 4209,
        
        moGeoCS_Arc1960 = 4210,
        
        /// <summary>
        /// ATFParis (4901) and NorddeGuerreParis (4902) are the only members in the 49xx range, and
        /// neither has a shorter-named counterpart in this enum.
        /// </summary>
        moGeoCS_ATFParis = 4901,
        
        moGeoCS_Barbados = 4212,
        
        moGeoCS_Batavia = 4211,
        
        /// <summary>
        /// Each of the 15 members valued 4801 to 4815 extends the name of a shorter member, as
        /// BataviaJakarta (4813) extends Batavia (4211). GeographicTransformationConstants has one
        /// member converting each of these 15 systems to its shorter-named counterpart.
        /// </summary>
        moGeoCS_BataviaJakarta = 4813,
        
        moGeoCS_Beduaram = 4213,
        
        moGeoCS_Beijing1954 = 4214,
        
        moGeoCS_Belge1950 = 4215,
        
        moGeoCS_Belge1950Brussels = 4809,
        
        moGeoCS_Belge1972 = 4313,
        
        moGeoCS_Bermuda1957 = 4216,
        
        moGeoCS_Bern1898 = 4217,
        
        moGeoCS_Bern1898Bern = 4801,
        
        moGeoCS_Bern1938 = 4306,
        
        moGeoCS_Bogota = 4218,
        
        moGeoCS_BogotaBogota = 4802,
        
        moGeoCS_BukitRimpah = 4219,
        
        moGeoCS_Camacupa = 4220,
        
        moGeoCS_CampoInchauspe = 4221,
        
        moGeoCS_Cape = 4222,
        
        moGeoCS_Carthage = 4223,
        
        /// <summary>
        /// This member takes 37223 in the 372xx band even though Carthage itself is 4223. As a
        /// result the run there goes JohnstonIsland1961 at 37222 and then Midway1961 at 37224.
        /// </summary>
        moGeoCS_CarthageDegrees = 37223,
        
        moGeoCS_Chua = 4224,
        
        moGeoCS_Conakry1905 = 4315,
        
        moGeoCS_CorregoAlegre = 4225,
        
        moGeoCS_CoteDIvoire = 4226,
        
        moGeoCS_Datum73 = 4274,
        
        moGeoCS_DealulPiscului1933 = 4316,
        
        moGeoCS_DealulPiscului1970 = 4317,
        
        moGeoCS_DeirezZor = 4227,
        
        moGeoCS_DHDN = 4314,
        
        moGeoCS_Douala = 4228,
        
        /// <summary>
        /// Transformation members refer to this system and to EuropeanDatum1987 as ED1950 and
        /// ED1987. Likewise NAD1927 appears as NAD27, NAD1983 as NAD83 and AinElAbd1970 as
        /// AinElAbd, so a plain string match from a transformation name to a coordinate system name
        /// fails for these.
        /// </summary>
        moGeoCS_EuropeanDatum1950 = 4230,
        
        moGeoCS_EuropeanDatum1987 = 4231,
        
        moGeoCS_Egypt1907 = 4229,
        
        /// <summary>
        /// Only one transformation member names ETRS1989 as its target
        /// (Hungarian1972_To_ETRS1989_1). Every other member of the first transformation run, apart
        /// from ED1950_To_ED1987_2, targets WGS1984.
        /// </summary>
        moGeoCS_ETRS1989 = 4258,
        
        moGeoCS_Fahud = 4232,
        
        moGeoCS_Gandajika1970 = 4233,
        
        moGeoCS_Garoua = 4234,
        
        moGeoCS_GDA1994 = 4283,
        
        moGeoCS_GGRS1987 = 4121,
        
        moGeoCS_Greek = 4120,
        
        moGeoCS_GreekAthens = 4815,
        
        moGeoCS_GuyaneFrancaise = 4235,
        
        moGeoCS_HeratNorth = 4255,
        
        moGeoCS_HitoXVIII1963 = 4254,
        
        moGeoCS_HuTzuShan = 4236,
        
        moGeoCS_Hungarian1972 = 4237,
        
        moGeoCS_Indian1954 = 4239,
        
        moGeoCS_Indian1975 = 4240,
        
        moGeoCS_Indonesian1974 = 4238,
        
        moGeoCS_Jamaica1875 = 4241,
        
        moGeoCS_Jamaica1969 = 4242,
        
        moGeoCS_Kalianpur = 4243,
        
        moGeoCS_Kandawala = 4244,
        
        moGeoCS_Kertau = 4245,
        
        moGeoCS_KKJ = 4123,
        
        moGeoCS_KOC = 4246,
        
        moGeoCS_KYDAMS = 4319,
        
        moGeoCS_LaCanoa = 4247,
        
        moGeoCS_Lake = 4249,
        
        moGeoCS_Leigon = 4250,
        
        moGeoCS_Liberia1964 = 4251,
        
        moGeoCS_Lisbon = 4207,
        
        moGeoCS_LisbonLisbon = 4803,
        
        moGeoCS_LomaQuintana = 4288,
        
        moGeoCS_Lome = 4252,
        
        moGeoCS_Luzon1911 = 4253,
        
        moGeoCS_Mahe1971 = 4256,
        
        moGeoCS_Makassar = 4257,
        
        moGeoCS_MakassarJakarta = 4804,
        
        moGeoCS_Malongo1987 = 4259,
        
        moGeoCS_Manoca = 4260,
        
        moGeoCS_Massawa = 4262,
        
        moGeoCS_Merchich = 4261,
        
        moGeoCS_MGI = 4312,
        
        moGeoCS_MGIFerro = 4805,
        
        moGeoCS_Mhast = 4264,
        
        moGeoCS_Minna = 4263,
        
        moGeoCS_MonteMario = 4265,
        
        moGeoCS_MonteMarioRome = 4806,
        
        moGeoCS_MPoraloko = 4266,
        
        /// <summary>
        /// NADMichigan is declared before NAD1927 and NAD1983, but its value 4268 falls between
        /// theirs (4267 and 4269).
        /// </summary>
        moGeoCS_NADMichigan = 4268,
        
        moGeoCS_NAD1927 = 4267,
        
        moGeoCS_NAD1983 = 4269,
        
        moGeoCS_Nahrwan1967 = 4270,
        
        moGeoCS_Naparima1972 = 4271,
        
        moGeoCS_NorddeGuerreParis = 4902,
        
        moGeoCS_NGN = 4318,
        
        moGeoCS_NGO1948 = 4273,
        
        moGeoCS_NordSahara1959 = 4307,
        
        moGeoCS_NSWC9Z_2 = 4276,
        
        moGeoCS_NTF = 4275,
        
        moGeoCS_NTFParis = 4807,
        
        moGeoCS_NZGD1949 = 4272,
        
        moGeoCS_OSSN1980 = 4279,
        
        moGeoCS_OSGB1936 = 4277,
        
        moGeoCS_OSGB1970SN = 4278,
        
        moGeoCS_Padang1884 = 4280,
        
        moGeoCS_Padang1884Jakarta = 4808,
        
        moGeoCS_Palestine1923 = 4281,
        
        moGeoCS_PointeNoire = 4282,
        
        moGeoCS_PSAD1956 = 4248,
        
        moGeoCS_Pulkovo1942 = 4284,
        
        /// <summary>
        /// 4200 is the lowest value in the 42xx run, below Adindan's 4201, even though this member
        /// is declared near the end of the list.
        /// </summary>
        moGeoCS_Pulkovo1995 = 4200,
        
        moGeoCS_Qatar = 4285,
        
        moGeoCS_Qatar1948 = 4286,
        
        moGeoCS_Qornoq = 4287,
        
        moGeoCS_RT38 = 4308,
        
        moGeoCS_RT38Stockholm = 4814,
        
        moGeoCS_SAD1969 = 4291,
        
        moGeoCS_SapperHill1943 = 4292,
        
        moGeoCS_Schwarzeck = 4293,
        
        moGeoCS_Segora = 4294,
        
        moGeoCS_Serindung = 4295,
        
        moGeoCS_Sudan = 4296,
        
        moGeoCS_Tananarive1925 = 4297,
        
        moGeoCS_Tananarive1925Paris = 4810,
        
        moGeoCS_Timbalai1948 = 4298,
        
        moGeoCS_TM65 = 4299,
        
        moGeoCS_TM75 = 4300,
        
        moGeoCS_Tokyo = 4301,
        
        moGeoCS_Trinidad1903 = 4302,
        
        moGeoCS_TrucialCoast1948 = 4303,
        
        moGeoCS_Voirol1875 = 4304,
        
        moGeoCS_Voirol1875Paris = 4811,
        
        moGeoCS_VoirolUnifie1960 = 4305,
        
        moGeoCS_VoirolUnifie1960Paris = 4812,
        
        /// <summary>
        /// WGS1972 (4322), WGS1972BE (4324) and WGS1984 (4326) step by two. 4323 and 4325 are not
        /// members of this enum.
        /// </summary>
        moGeoCS_WGS1972 = 4322,
        
        moGeoCS_WGS1972BE = 4324,
        
        /// <summary>
        /// WGS1984 is the system named as the target in every _To_WGS1984 member of
        /// GeographicTransformationConstants.
        /// </summary>
        moGeoCS_WGS1984 = 4326,
        
        moGeoCS_Yacare = 4309,
        
        moGeoCS_Yoff = 4310,
        
        moGeoCS_Zanderij = 4311,
        
        /// <summary>
        /// A third band starts at 37201 and runs up to 37260. Two values break the sequence: 37223
        /// belongs to CarthageDegrees, declared earlier, and Kusaie1951 has 37259.
        /// </summary>
        moGeoCS_European1979 = 37201,
        
        moGeoCS_EverestBangladesh = 37202,
        
        moGeoCS_EverestIndiaNepal = 37203,
        
        moGeoCS_Hjorsey1955 = 37204,
        
        moGeoCS_HongKong1963 = 37205,
        
        moGeoCS_Oman = 37206,
        
        moGeoCS_SouthAsiaSingapore = 37207,
        
        moGeoCS_Ayabelle = 37208,
        
        moGeoCS_Bissau = 37209,
        
        moGeoCS_Dabola = 37210,
        
        moGeoCS_Point58 = 37211,
        
        moGeoCS_BeaconE1945 = 37212,
        
        moGeoCS_TernIsland1961 = 37213,
        
        moGeoCS_Astro1952 = 37214,
        
        moGeoCS_BellevueIGN = 37215,
        
        moGeoCS_Canton1966 = 37216,
        
        moGeoCS_ChathamIsland1971 = 37217,
        
        moGeoCS_DOS1968 = 37218,
        
        moGeoCS_EasterIsland1967 = 37219,
        
        moGeoCS_Guam1963 = 37220,
        
        moGeoCS_GUX1 = 37221,
        
        moGeoCS_JohnstonIsland1961 = 37222,
        
        /// <summary>
        /// Kusaie1951 is listed between JohnstonIsland1961 (37222) and Midway1961 (37224) but has
        /// 37259, because 37223 is already taken by CarthageDegrees. An offset-from-position
        /// formula gives the wrong value here.
        /// </summary>
        moGeoCS_Kusaie1951 = 37259,
        
        moGeoCS_Midway1961 = 37224,
        
        moGeoCS_OldHawaiian = 37225,
        
        moGeoCS_Pitcairn1967 = 37226,
        
        moGeoCS_SantoDOS1965 = 37227,
        
        moGeoCS_VitiLevu1916 = 37228,
        
        moGeoCS_WakeEniwetok1960 = 37229,
        
        moGeoCS_WakeIsland1952 = 37230,
        
        moGeoCS_Anna1_1965 = 37231,
        
        moGeoCS_Gan1970 = 37232,
        
        moGeoCS_ISTS073_1969 = 37233,
        
        moGeoCS_KerguelenIsland1949 = 37234,
        
        moGeoCS_Reunion = 37235,
        
        moGeoCS_AntiguaIsland1943 = 37236,
        
        moGeoCS_AscensionIsland1958 = 37237,
        
        moGeoCS_DOS71_4 = 37238,
        
        moGeoCS_CapeCanaveral = 37239,
        
        moGeoCS_FortThomas1955 = 37240,
        
        moGeoCS_Graciosa1948 = 37241,
        
        moGeoCS_ISTS061_1968 = 37242,
        
        moGeoCS_LC5_1961 = 37243,
        
        moGeoCS_Montserrat1958 = 37244,
        
        moGeoCS_ObservMeteor1939 = 37245,
        
        moGeoCS_PicodeLasNieves = 37246,
        
        moGeoCS_PortoSanto1936 = 37247,
        
        moGeoCS_PuertoRico = 37248,
        
        moGeoCS_SaoBraz = 37249,
        
        moGeoCS_SelvagemGrande1938 = 37250,
        
        moGeoCS_Tristan1968 = 37251,
        
        moGeoCS_Samoa1962 = 37252,
        
        moGeoCS_CampArea = 37253,
        
        moGeoCS_DeceptionIsland = 37254,
        
        moGeoCS_GunungSegara = 37255,
        
        moGeoCS_Indian1960 = 37256,
        
        moGeoCS_S_42Hungary = 37257,
        
        moGeoCS_S_JTSK = 37258,
        
        /// <summary>
        /// 37260 is the highest value in the 372xx band. The next member jumps to 104269.
        /// </summary>
        moGeoCS_AlaskanIslands = 37260,
        
        /// <summary>
        /// Sits alone in the 104xxx band.
        /// </summary>
        moGeoCS_NAD1983HARN = 104269,
    }
    
    /// <summary>
    /// GUID of the transformation enum in the type library. Keep it in step with the native
    /// definition, like the GUID of the coordinate system enum.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("9B0F9E69-DDCF-11D1-AF16-006097DA3688")]
    public enum GeographicTransformationConstants {
        
        /// <summary>
        /// This member is declared first, but 8012 falls inside the 8000 to 8021 span of the
        /// Adindan, Afgooye, AGD and Arc1950 members, so value order differs from list order here
        /// too. As in the coordinate system enum, no member is 0, so a default value of this type
        /// names no transformation.
        /// </summary>
        moGeoTransformation_Amersfoort_To_WGS1984 = 8012,
        
        moGeoTransformation_ETRS1989_To_WGS1984 = 8049,
        
        moGeoTransformation_GDA1994_To_WGS1984 = 8050,
        
        /// <summary>
        /// ED1987_To_WGS1984 has only the _1 member. 8137 to 8141 are declared here near the top,
        /// even though their values sit after Zanderij (8135) in value order.
        /// </summary>
        moGeoTransformation_ED1987_To_WGS1984_1 = 8137,
        
        /// <summary>
        /// The target of this member is ED1987, not WGS1984. There is no _1 member for this pair,
        /// so the _2 suffix is the only spelling.
        /// </summary>
        moGeoTransformation_ED1950_To_ED1987_2 = 8138,
        
        moGeoTransformation_WGS1972_To_WGS1984_1 = 8140,
        
        moGeoTransformation_WGS1972_To_WGS1984_2 = 8141,
        
        /// <summary>
        /// AGD1984_To_WGS1984_2 is 8139 while _1 is 8009, so for a given pair the suffix number
        /// does not predict the value or its order.
        /// </summary>
        moGeoTransformation_AGD1984_To_WGS1984_2 = 8139,
        
        /// <summary>
        /// Adindan _1 to _7 take 8000 to 8006 in sequence, so _n is 7999 + n, and _4 gives 7999 + 4
        /// = 8003. This formula holds only inside this run.
        /// </summary>
        moGeoTransformation_Adindan_To_WGS1984_1 = 8000,
        
        moGeoTransformation_Adindan_To_WGS1984_2 = 8001,
        
        moGeoTransformation_Adindan_To_WGS1984_3 = 8002,
        
        moGeoTransformation_Adindan_To_WGS1984_4 = 8003,
        
        moGeoTransformation_Adindan_To_WGS1984_5 = 8004,
        
        moGeoTransformation_Adindan_To_WGS1984_6 = 8005,
        
        moGeoTransformation_Adindan_To_WGS1984_7 = 8006,
        
        moGeoTransformation_Afgooye_To_WGS1984 = 8007,
        
        moGeoTransformation_AGD1966_To_WGS1984 = 8008,
        
        moGeoTransformation_AGD1984_To_WGS1984_1 = 8009,
        
        moGeoTransformation_AinElAbd_To_WGS1984_1 = 8010,
        
        moGeoTransformation_AinElAbd_To_WGS1984_2 = 8011,
        
        /// <summary>
        /// Arc1950 _1 to _9 take 8013 to 8021 in sequence, so _n is 8012 + n, and _9 gives 8021.
        /// </summary>
        moGeoTransformation_Arc1950_To_WGS1984_1 = 8013,
        
        moGeoTransformation_Arc1950_To_WGS1984_2 = 8014,
        
        moGeoTransformation_Arc1950_To_WGS1984_3 = 8015,
        
        moGeoTransformation_Arc1950_To_WGS1984_4 = 8016,
        
        moGeoTransformation_Arc1950_To_WGS1984_5 = 8017,
        
        moGeoTransformation_Arc1950_To_WGS1984_6 = 8018,
        
        moGeoTransformation_Arc1950_To_WGS1984_7 = 8019,
        
        moGeoTransformation_Arc1950_To_WGS1984_8 = 8020,
        
        moGeoTransformation_Arc1950_To_WGS1984_9 = 8021,
        
        moGeoTransformation_Arc1960_To_WGS1984 = 8022,
        
        moGeoTransformation_Batavia_To_WGS1984 = 8023,
        
        moGeoTransformation_Bermuda1957_To_WGS1984 = 8024,
        
        /// <summary>
        /// This member uses a lowercase to, where every other member uses To. Enum.Parse without
        /// ignoreCase, and any ordinal name comparison, must use this exact spelling.
        /// </summary>
        moGeoTransformation_Bogota_to_WGS1984 = 8025,
        
        moGeoTransformation_BukitRimpah_To_WGS1984 = 8026,
        
        moGeoTransformation_CampoInchauspe_To_WGS1984 = 8027,
        
        moGeoTransformation_Cape_To_WGS1984_1 = 8028,
        
        moGeoTransformation_Cape_To_WGS1984_2 = 8029,
        
        moGeoTransformation_Carthage_To_WGS1984 = 8030,
        
        moGeoTransformation_Chua_To_WGS1984 = 8031,
        
        moGeoTransformation_CorregoAlegre_To_WGS1984 = 8032,
        
        /// <summary>
        /// ED1950_To_WGS1984 _1 to _13 take 8033 + (n − 1), so _13 gives 8033 + 12 = 8045. The
        /// formula stops at 13.
        /// </summary>
        moGeoTransformation_ED1950_To_WGS1984_1 = 8033,
        
        moGeoTransformation_ED1950_To_WGS1984_2 = 8034,
        
        moGeoTransformation_ED1950_To_WGS1984_3 = 8035,
        
        moGeoTransformation_ED1950_To_WGS1984_4 = 8036,
        
        moGeoTransformation_ED1950_To_WGS1984_5 = 8037,
        
        moGeoTransformation_ED1950_To_WGS1984_6 = 8038,
        
        moGeoTransformation_ED1950_To_WGS1984_7 = 8039,
        
        moGeoTransformation_ED1950_To_WGS1984_8 = 8040,
        
        moGeoTransformation_ED1950_To_WGS1984_9 = 8041,
        
        moGeoTransformation_ED1950_To_WGS1984_10 = 8042,
        
        moGeoTransformation_ED1950_To_WGS1984_11 = 8043,
        
        moGeoTransformation_ED1950_To_WGS1984_12 = 8044,
        
        moGeoTransformation_ED1950_To_WGS1984_13 = 8045,
        
        /// <summary>
        /// Suffix 14 does not continue the 8033 to 8045 run. Look the value up here rather than
        /// adding an offset.
        /// </summary>
        moGeoTransformation_ED1950_To_WGS1984_14 = 8148,
        
        /// <summary>
        /// 8046 and 8047 are unused. The values go from ED1950 _13 (8045) to this 8048, and then to
        /// ETRS1989 and GDA1994 at 8049 and 8050.
        /// </summary>
        moGeoTransformation_Egypt1907_To_WGS1984 = 8048,
        
        moGeoTransformation_GGRS1987_To_WGS1984 = 8181,
        
        /// <summary>
        /// Though listed among the WGS1984 members, this one converts to ETRS1989. At 8182 it is
        /// the highest value in the 8xxx band.
        /// </summary>
        moGeoTransformation_Hungarian1972_To_ETRS1989_1 = 8182,
        
        moGeoTransformation_NZGD1949_To_WGS1984 = 8051,
        
        moGeoTransformation_HuTzuShan_To_WGS1984 = 8052,
        
        moGeoTransformation_Indian1954_To_WGS1984 = 8053,
        
        moGeoTransformation_Indian1975_To_WGS1984 = 8054,
        
        moGeoTransformation_Kalianpur_To_WGS1984_1 = 8055,
        
        moGeoTransformation_Kalianpur_To_WGS1984_2 = 8056,
        
        /// <summary>
        /// Kalianpur _1 and _2 are 8055 and 8056, but _3 jumps to 8150 in the later 8148 to 8159
        /// run.
        /// </summary>
        moGeoTransformation_Kalianpur_To_WGS1984_3 = 8150,
        
        moGeoTransformation_Kandawala_To_WGS1984 = 8057,
        
        moGeoTransformation_Kertau_To_WGS1984 = 8058,
        
        moGeoTransformation_Leigon_To_WGS1984 = 8059,
        
        moGeoTransformation_Liberia1964_To_WGS1984 = 8060,
        
        moGeoTransformation_Luzon1911_To_WGS1984_1 = 8061,
        
        moGeoTransformation_Luzon1911_To_WGS1984_2 = 8062,
        
        moGeoTransformation_MPoraloko_To_WGS1984 = 8063,
        
        moGeoTransformation_Mahe1971_To_WGS1984 = 8064,
        
        moGeoTransformation_Massawa_To_WGS1984 = 8065,
        
        moGeoTransformation_Merchich_To_WGS1984 = 8066,
        
        moGeoTransformation_Minna_To_WGS1984_1 = 8067,
        
        moGeoTransformation_Minna_To_WGS1984_2 = 8068,
        
        moGeoTransformation_MonteMario_To_WGS1984 = 8069,
        
        /// <summary>
        /// NAD1927_To_WGS1984 _1 to _18 take 8070 to 8087, so _n is 8069 + n, and _10 gives 8079.
        /// The formula does not carry past _18.
        /// </summary>
        moGeoTransformation_NAD1927_To_WGS1984_1 = 8070,
        
        moGeoTransformation_NAD1927_To_WGS1984_2 = 8071,
        
        moGeoTransformation_NAD1927_To_WGS1984_3 = 8072,
        
        moGeoTransformation_NAD1927_To_WGS1984_4 = 8073,
        
        moGeoTransformation_NAD1927_To_WGS1984_5 = 8074,
        
        moGeoTransformation_NAD1927_To_WGS1984_6 = 8075,
        
        moGeoTransformation_NAD1927_To_WGS1984_7 = 8076,
        
        moGeoTransformation_NAD1927_To_WGS1984_8 = 8077,
        
        moGeoTransformation_NAD1927_To_WGS1984_9 = 8078,
        
        moGeoTransformation_NAD1927_To_WGS1984_10 = 8079,
        
        moGeoTransformation_NAD1927_To_WGS1984_11 = 8080,
        
        moGeoTransformation_NAD1927_To_WGS1984_12 = 8081,
        
        moGeoTransformation_NAD1927_To_WGS1984_13 = 8082,
        
        moGeoTransformation_NAD1927_To_WGS1984_14 = 8083,
        
        moGeoTransformation_NAD1927_To_WGS1984_15 = 8084,
        
        moGeoTransformation_NAD1927_To_WGS1984_16 = 8085,
        
        moGeoTransformation_NAD1927_To_WGS1984_17 = 8086,
        
        moGeoTransformation_NAD1927_To_WGS1984_18 = 8087,
        
        /// <summary>
        /// Suffixes jump from 18 to 21, and the value jumps from 8087 to 8152. No members exist for
        /// 19 or 20.
        /// </summary>
        moGeoTransformation_NAD1927_To_WGS1984_21 = 8152,
        
        moGeoTransformation_NAD1927_To_WGS1984_22 = 8153,
        
        /// <summary>
        /// NAD1983_To_WGS1984 _1 is 8088 in the main run, while _2 and _3 are 8154 and 8155 in the
        /// later run.
        /// </summary>
        moGeoTransformation_NAD1983_To_WGS1984_1 = 8088,
        
        moGeoTransformation_NAD1983_To_WGS1984_2 = 8154,
        
        moGeoTransformation_NAD1983_To_WGS1984_3 = 8155,
        
        moGeoTransformation_Nahrwan1967_To_WGS1984_1 = 8089,
        
        moGeoTransformation_Nahrwan1967_To_WGS1984_2 = 8090,
        
        moGeoTransformation_Nahrwan1967_To_WGS1984_3 = 8091,
        
        moGeoTransformation_Nahrwan1967_To_WGS1984_4 = 8092,
        
        /// <summary>
        /// 8094 is unused. The run goes from this NTF member (8093) to OSGB1936 _1 at 8095.
        /// </summary>
        moGeoTransformation_NTF_To_WGS1984 = 8093,
        
        moGeoTransformation_OSGB1936_To_WGS1984_1 = 8095,
        
        moGeoTransformation_OSGB1936_To_WGS1984_2 = 8096,
        
        moGeoTransformation_OSGB1936_To_WGS1984_3 = 8097,
        
        moGeoTransformation_OSGB1936_To_WGS1984_4 = 8098,
        
        moGeoTransformation_OSGB1936_To_WGS1984_5 = 8099,
        
        moGeoTransformation_PointeNoire_To_WGS1984 = 8100,
        
        moGeoTransformation_PSAD1956_To_WGS1984_1 = 8101,
        
        moGeoTransformation_PSAD1956_To_WGS1984_2 = 8102,
        
        moGeoTransformation_PSAD1956_To_WGS1984_3 = 8103,
        
        moGeoTransformation_PSAD1956_To_WGS1984_4 = 8104,
        
        moGeoTransformation_PSAD1956_To_WGS1984_5 = 8105,
        
        moGeoTransformation_PSAD1956_To_WGS1984_6 = 8106,
        
        moGeoTransformation_PSAD1956_To_WGS1984_7 = 8107,
        
        moGeoTransformation_PSAD1956_To_WGS1984_8 = 8108,
        
        moGeoTransformation_PSAD1956_To_WGS1984_9 = 8109,
        
        moGeoTransformation_Qatar_To_WGS1984 = 8110,
        
        /// <summary>
        /// This name spells QORNOQ in capitals, while the coordinate system member is Qornoq. A
        /// case-sensitive match between the two enums misses this pair.
        /// </summary>
        moGeoTransformation_QORNOQ_To_WGS1984 = 8111,
        
        moGeoTransformation_SAD1969_To_WGS1984_1 = 8112,
        
        moGeoTransformation_SAD1969_To_WGS1984_2 = 8113,
        
        moGeoTransformation_SAD1969_To_WGS1984_3 = 8114,
        
        moGeoTransformation_SAD1969_To_WGS1984_4 = 8115,
        
        moGeoTransformation_SAD1969_To_WGS1984_5 = 8116,
        
        moGeoTransformation_SAD1969_To_WGS1984_6 = 8117,
        
        moGeoTransformation_SAD1969_To_WGS1984_7 = 8118,
        
        moGeoTransformation_SAD1969_To_WGS1984_8 = 8119,
        
        moGeoTransformation_SAD1969_To_WGS1984_9 = 8120,
        
        moGeoTransformation_SAD1969_To_WGS1984_10 = 8121,
        
        moGeoTransformation_SAD1969_To_WGS1984_11 = 8122,
        
        moGeoTransformation_SAD1969_To_WGS1984_12 = 8123,
        
        moGeoTransformation_SAD1969_To_WGS1984_13 = 8124,
        
        moGeoTransformation_SapperHill1943_To_WGS1984 = 8125,
        
        /// <summary>
        /// The first Schwarzeck member has no suffix (8126) and the second is _2 (8180). No _1
        /// member exists, so code that builds names by appending _1 does not find the first one.
        /// </summary>
        moGeoTransformation_Schwarzeck_To_WGS1984 = 8126,
        
        moGeoTransformation_Schwarzeck_To_WGS1984_2 = 8180,
        
        moGeoTransformation_Tananarive1925_To_WGS1984 = 8127,
        
        moGeoTransformation_Timbalai1948_To_WGS1984 = 8128,
        
        moGeoTransformation_TM65_To_WGS1984 = 8129,
        
        moGeoTransformation_Tokyo_To_WGS1984_1 = 8130,
        
        moGeoTransformation_Tokyo_To_WGS1984_2 = 8131,
        
        moGeoTransformation_Tokyo_To_WGS1984_3 = 8132,
        
        moGeoTransformation_Tokyo_To_WGS1984_4 = 8133,
        
        moGeoTransformation_Yacare_To_WGS1984 = 8134,
        
        /// <summary>
        /// 8136 is unused between Zanderij (8135) and ED1987_To_WGS1984_1 (8137), which is declared
        /// near the top of the enum.
        /// </summary>
        moGeoTransformation_Zanderij_To_WGS1984 = 8135,
        
        moGeoTransformation_HeratNorth_To_WGS1984 = 8149,
        
        moGeoTransformation_Indonesian1974_To_WGS1984 = 8151,
        
        moGeoTransformation_NordSahara1959_To_WGS1984 = 8156,
        
        moGeoTransformation_Pulkovo1942_To_WGS1984 = 8157,
        
        moGeoTransformation_VoirolUnifie1960_To_WGS1984 = 8158,
        
        /// <summary>
        /// With Fahud at 8159, every value from 8148 to 8159 is taken: ED1950 _14, HeratNorth,
        /// Kalianpur _3, Indonesian1974, NAD1927 _21 and _22, NAD1983 _2 and _3, NordSahara1959,
        /// Pulkovo1942, VoirolUnifie1960 and Fahud. 8142 to 8147 are unused.
        /// </summary>
        moGeoTransformation_Fahud_To_WGS1984 = 8159,
        
        /// <summary>
        /// From here the members convert between a system and a related system listed in
        /// GeographicCoordSysConstants, not to WGS1984. Pick the member by its source and target
        /// names.
        /// </summary>
        moGeoTransformation_BataviaJakarta_To_Batavia = 8172,
        
        /// <summary>
        /// The paired block uses 8160 to 8173 and 8179, but is not listed in value order.
        /// NTFParis_To_NTF has the lowest value, 8160, yet it appears ninth.
        /// </summary>
        moGeoTransformation_Belge1950Brussels_To_Belge1950 = 8168,
        
        moGeoTransformation_Bern1898Bern_To_Bern1898 = 8161,
        
        moGeoTransformation_BogotaBogota_To_Bogota = 8162,
        
        /// <summary>
        /// 8179 lies outside the 8160 to 8173 span of the other paired members. 8174 to 8178 are
        /// unused, and the values after this one are Schwarzeck _2 (8180), GGRS1987 (8181) and
        /// Hungarian1972 (8182).
        /// </summary>
        moGeoTransformation_GreekAthens_To_Greek = 8179,
        
        moGeoTransformation_LisbonLisbon_To_Lisbon = 8163,
        
        moGeoTransformation_MakassarJakarta_To_Makassar = 8164,
        
        /// <summary>
        /// The source here is named Ferro, while the coordinate system member is MGIFerro (4805).
        /// Deriving the source system from this name needs a special case.
        /// </summary>
        moGeoTransformation_Ferro_To_MGI = 8165,
        
        moGeoTransformation_MonteMarioRome_To_MonteMario = 8166,
        
        moGeoTransformation_NTFParis_To_NTF = 8160,
        
        moGeoTransformation_Padang1884Jakarta_To_Padang1884 = 8167,
        
        moGeoTransformation_RT38Stockholm_To_RT38 = 8173,
        
        moGeoTransformation_Tananarive1925Paris_To_Tananarive1925 = 8169,
        
        /// <summary>
        /// The name pairs Voirol1975Paris with Voirol1875, which does not match the coordinate
        /// system names. The value is what the native library reads; the name must stay as it is
        /// for source compatibility.
        /// </summary>
        moGeoTransformation_Voirol1975Paris_To_Voirol1875 = 8170,
        
        moGeoTransformation_VoirolUnifie1960Paris_To_VoirolUnifie1960 = 8171,
        
        /// <summary>
        /// Start of the 108xxx band. These values are far from the 8xxx band and must be kept as
        /// listed.
        /// </summary>
        moGeoTransformation_NAD27_To_NAD83_CONUS = 108001,
        
        /// <summary>
        /// These conversions to NAD83 use short names that do not match the coordinate system
        /// members. StGeorge, StLawrence and StPaul have no member in GeographicCoordSysConstants
        /// at all, while OldHawaiian (37225) does.
        /// </summary>
        moGeoTransformation_NAD27_To_NAD83_AK = 108002,
        
        moGeoTransformation_NAD27_To_NAD83_PRVI = 108003,
        
        moGeoTransformation_OldHawaiian_To_NAD83 = 108004,
        
        /// <summary>
        /// The 108001 to 108007 members take consecutive values in the order listed, so StGeorge at
        /// 108005 is 108001 + 4.
        /// </summary>
        moGeoTransformation_StGeorge_To_NAD83 = 108005,
        
        moGeoTransformation_StLawrence_To_NAD83 = 108006,
        
        moGeoTransformation_StPaul_To_NAD83 = 108007,
        
        /// <summary>
        /// The suffix after HARN is a regional code. Each member is its own transformation,
        /// numbered from 108101 upward, so 108101 plus n does not reliably give a region.
        /// </summary>
        moGeoTransformation_NAD83_To_HARN_AL = 108101,
        
        moGeoTransformation_NAD83_To_HARN_AZ = 108102,
        
        moGeoTransformation_NAD83_To_HARN_CN = 108103,
        
        moGeoTransformation_NAD83_To_HARN_CS = 108104,
        
        moGeoTransformation_NAD83_To_HARN_CO = 108105,
        
        moGeoTransformation_NAD83_To_HARN_GA = 108106,
        
        moGeoTransformation_NAD83_To_HARN_FL = 108107,
        
        moGeoTransformation_NAD83_To_HARN_KS = 108108,
        
        moGeoTransformation_NAD83_To_HARN_KY = 108109,
        
        moGeoTransformation_NAD83_To_HARN_LA = 108110,
        
        moGeoTransformation_NAD83_To_HARN_MD = 108111,
        
        moGeoTransformation_NAD83_To_HARN_ME = 108112,
        
        moGeoTransformation_NAD83_To_HARN_MI = 108113,
        
        moGeoTransformation_NAD83_To_HARN_MS = 108114,
        
        moGeoTransformation_NAD83_To_HARN_EM = 108115,
        
        moGeoTransformation_NAD83_To_HARN_WM = 108116,
        
        moGeoTransformation_NAD83_To_HARN_NB = 108117,
        
        moGeoTransformation_NAD83_To_HARN_NV = 108118,
        
        moGeoTransformation_NAD83_To_HARN_NE = 108119,
        
        moGeoTransformation_NAD83_To_HARN_NM = 108120,
        
        moGeoTransformation_NAD83_To_HARN_OH = 108121,
        
        moGeoTransformation_NAD83_To_HARN_OK = 108122,
        
        moGeoTransformation_NAD83_To_HARN_PR = 108123,
        
        moGeoTransformation_NAD83_To_HARN_TN = 108124,
        
        moGeoTransformation_NAD83_To_HARN_ET = 108125,
        
        moGeoTransformation_NAD83_To_HARN_WT = 108126,
        
        moGeoTransformation_NAD83_To_HARN_VA = 108127,
        
        moGeoTransformation_NAD83_To_HARN_UT = 108128,
        
        moGeoTransformation_NAD83_To_HARN_WO = 108129,
        
        moGeoTransformation_NAD83_To_HARN_WV = 108130,
        
        moGeoTransformation_NAD83_To_HARN_WI = 108131,
        
        /// <summary>
        /// 108132 is the highest value in either enum. It still fits the int underlying type, and
        /// the HARN members span 108101 to 108132 with 32 members.
        /// </summary>
        moGeoTransformation_NAD83_To_HARN_WY = 108132,
    }
    
    /// <summary>
    /// Coclass wrapper for the native group renderer, with ComImport and the GUID of the native
    /// class. Creating it with new activates the COM object, so that class must be registered on
    /// the machine.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("83259D41-4A42-11D2-AF7A-006097DA3688")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class GroupRendererClass : IMoGroupRenderer, GroupRenderer {
        
        /// <summary>
        /// Adds a renderer to the group. The argument is marshalled as IDispatch, so it must be a
        /// COM-visible object that exposes IDispatch. A managed object without it fails during
        /// marshalling, before the native method runs.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short Add([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Renderer) ;
        
        /// <summary>
        /// Removes a renderer by position. The index is a short, as in Add.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Remove(short index) ;
    }
    
    /// <summary>
    /// Dual COM interface declared with ComImport. Early-bound calls go through the vtable in the
    /// order the methods are declared. Keep the declaration order, the GUID and the DispIds exactly
    /// as the native type library defines them. Reordering, inserting or removing a member shifts
    /// every later slot, and calls then land on the wrong native method.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [global::System.Runtime.InteropServices.GuidAttribute("83259D42-4A42-11D2-AF7A-006097DA3688")]
    public interface IMoChartRenderer {
        
        /// <summary>
        /// Reads the colour at one position of an indexed property. It shares DispId 13 with
        /// set_Color below, and SpecialName marks both as accessors of that one property. Give any
        /// new accessor of this property the same DispId, or late-bound callers will not see the
        /// pair as one property.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        [return: global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint get_Color(short index) ;
        
        /// <summary>
        /// Writes the colour at the given index through the same DispId as get_Color. The index is
        /// a short, so only positions from -32768 to 32767 can be addressed from managed code. The
        /// native component decides which of those are valid.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        void set_Color(short index, [global::System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint value) ;
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void NoNullValue() ;
    }
}
