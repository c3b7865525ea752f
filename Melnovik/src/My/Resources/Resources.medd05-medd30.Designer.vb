Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property medd0524() As String
            Get
                Return ResourceManager.GetString("medd0524", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0525() As String
            Get
                Return ResourceManager.GetString("medd0525", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0526a() As String
            Get
                Return ResourceManager.GetString("medd0526a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0526b() As String
            Get
                Return ResourceManager.GetString("medd0526b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0526c() As String
            Get
                Return ResourceManager.GetString("medd0526c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0527() As String
            Get
                Return ResourceManager.GetString("medd0527", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0528() As String
            Get
                Return ResourceManager.GetString("medd0528", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0529() As String
            Get
                Return ResourceManager.GetString("medd0529", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0530() As String
            Get
                Return ResourceManager.GetString("medd0530", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0531() As String
            Get
                Return ResourceManager.GetString("medd0531", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0532() As String
            Get
                Return ResourceManager.GetString("medd0532", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0533() As String
            Get
                Return ResourceManager.GetString("medd0533", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0534() As String
            Get
                Return ResourceManager.GetString("medd0534", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0535() As String
            Get
                Return ResourceManager.GetString("medd0535", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0536a() As String
            Get
                Return ResourceManager.GetString("medd0536a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0536b() As String
            Get
                Return ResourceManager.GetString("medd0536b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0537a() As String
            Get
                Return ResourceManager.GetString("medd0537a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0537b() As String
            Get
                Return ResourceManager.GetString("medd0537b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0537c() As String
            Get
                Return ResourceManager.GetString("medd0537c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0538a() As String
            Get
                Return ResourceManager.GetString("medd0538a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0538b() As String
            Get
                Return ResourceManager.GetString("medd0538b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0539() As String
            Get
                Return ResourceManager.GetString("medd0539", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0540a() As String
            Get
                Return ResourceManager.GetString("medd0540a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0540b() As String
            Get
                Return ResourceManager.GetString("medd0540b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0541() As String
            Get
                Return ResourceManager.GetString("medd0541", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0541a() As String
            Get
                Return ResourceManager.GetString("medd0541a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0542a() As String
            Get
                Return ResourceManager.GetString("medd0542a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0542b() As String
            Get
                Return ResourceManager.GetString("medd0542b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0542c() As String
            Get
                Return ResourceManager.GetString("medd0542c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0543a() As String
            Get
                Return ResourceManager.GetString("medd0543a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0543b() As String
            Get
                Return ResourceManager.GetString("medd0543b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0543c() As String
            Get
                Return ResourceManager.GetString("medd0543c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0544() As String
            Get
                Return ResourceManager.GetString("medd0544", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0545a() As String
            Get
                Return ResourceManager.GetString("medd0545a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0545b() As String
            Get
                Return ResourceManager.GetString("medd0545b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0546() As String
            Get
                Return ResourceManager.GetString("medd0546", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0547() As String
            Get
                Return ResourceManager.GetString("medd0547", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0548() As String
            Get
                Return ResourceManager.GetString("medd0548", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0549a() As String
            Get
                Return ResourceManager.GetString("medd0549a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0549b() As String
            Get
                Return ResourceManager.GetString("medd0549b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0550() As String
            Get
                Return ResourceManager.GetString("medd0550", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0551() As String
            Get
                Return ResourceManager.GetString("medd0551", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0602a() As String
            Get
                Return ResourceManager.GetString("medd0602a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0602b() As String
            Get
                Return ResourceManager.GetString("medd0602b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0602c() As String
            Get
                Return ResourceManager.GetString("medd0602c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0603() As String
            Get
                Return ResourceManager.GetString("medd0603", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0700a() As String
            Get
                Return ResourceManager.GetString("medd0700a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0700b() As String
            Get
                Return ResourceManager.GetString("medd0700b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0701a() As String
            Get
                Return ResourceManager.GetString("medd0701a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0701b() As String
            Get
                Return ResourceManager.GetString("medd0701b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0702() As String
            Get
                Return ResourceManager.GetString("medd0702", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0703() As String
            Get
                Return ResourceManager.GetString("medd0703", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0704() As String
            Get
                Return ResourceManager.GetString("medd0704", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0710() As String
            Get
                Return ResourceManager.GetString("medd0710", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd0710a() As String
            Get
                Return ResourceManager.GetString("medd0710a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1000() As String
            Get
                Return ResourceManager.GetString("medd1000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1001() As String
            Get
                Return ResourceManager.GetString("medd1001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1002() As String
            Get
                Return ResourceManager.GetString("medd1002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1003() As String
            Get
                Return ResourceManager.GetString("medd1003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1004() As String
            Get
                Return ResourceManager.GetString("medd1004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1010() As String
            Get
                Return ResourceManager.GetString("medd1010", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1011() As String
            Get
                Return ResourceManager.GetString("medd1011", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1012() As String
            Get
                Return ResourceManager.GetString("medd1012", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1013() As String
            Get
                Return ResourceManager.GetString("medd1013", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1014() As String
            Get
                Return ResourceManager.GetString("medd1014", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1015() As String
            Get
                Return ResourceManager.GetString("medd1015", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1015a() As String
            Get
                Return ResourceManager.GetString("medd1015a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1015b() As String
            Get
                Return ResourceManager.GetString("medd1015b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1015c() As String
            Get
                Return ResourceManager.GetString("medd1015c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1017() As String
            Get
                Return ResourceManager.GetString("medd1017", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1018() As String
            Get
                Return ResourceManager.GetString("medd1018", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1019() As String
            Get
                Return ResourceManager.GetString("medd1019", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1020a() As String
            Get
                Return ResourceManager.GetString("medd1020a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1020b() As String
            Get
                Return ResourceManager.GetString("medd1020b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1020c() As String
            Get
                Return ResourceManager.GetString("medd1020c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1021a() As String
            Get
                Return ResourceManager.GetString("medd1021a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1021b() As String
            Get
                Return ResourceManager.GetString("medd1021b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1023() As String
            Get
                Return ResourceManager.GetString("medd1023", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1024() As String
            Get
                Return ResourceManager.GetString("medd1024", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1025() As String
            Get
                Return ResourceManager.GetString("medd1025", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1026a() As String
            Get
                Return ResourceManager.GetString("medd1026a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1026b() As String
            Get
                Return ResourceManager.GetString("medd1026b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1027() As String
            Get
                Return ResourceManager.GetString("medd1027", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1028() As String
            Get
                Return ResourceManager.GetString("medd1028", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1029() As String
            Get
                Return ResourceManager.GetString("medd1029", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1030() As String
            Get
                Return ResourceManager.GetString("medd1030", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1031a() As String
            Get
                Return ResourceManager.GetString("medd1031a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1031b() As String
            Get
                Return ResourceManager.GetString("medd1031b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1032() As String
            Get
                Return ResourceManager.GetString("medd1032", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1033() As String
            Get
                Return ResourceManager.GetString("medd1033", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1034() As String
            Get
                Return ResourceManager.GetString("medd1034", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1035() As String
            Get
                Return ResourceManager.GetString("medd1035", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1036() As String
            Get
                Return ResourceManager.GetString("medd1036", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1037() As String
            Get
                Return ResourceManager.GetString("medd1037", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1038() As String
            Get
                Return ResourceManager.GetString("medd1038", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1039() As String
            Get
                Return ResourceManager.GetString("medd1039", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1040() As String
            Get
                Return ResourceManager.GetString("medd1040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1050() As String
            Get
                Return ResourceManager.GetString("medd1050", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1060() As String
            Get
                Return ResourceManager.GetString("medd1060", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1061() As String
            Get
                Return ResourceManager.GetString("medd1061", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1062() As String
            Get
                Return ResourceManager.GetString("medd1062", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1070() As String
            Get
                Return ResourceManager.GetString("medd1070", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1071() As String
            Get
                Return ResourceManager.GetString("medd1071", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1072() As String
            Get
                Return ResourceManager.GetString("medd1072", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1080() As String
            Get
                Return ResourceManager.GetString("medd1080", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1081a() As String
            Get
                Return ResourceManager.GetString("medd1081a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1081b() As String
            Get
                Return ResourceManager.GetString("medd1081b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1081c() As String
            Get
                Return ResourceManager.GetString("medd1081c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1082() As String
            Get
                Return ResourceManager.GetString("medd1082", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1083a() As String
            Get
                Return ResourceManager.GetString("medd1083a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1083b() As String
            Get
                Return ResourceManager.GetString("medd1083b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1090() As String
            Get
                Return ResourceManager.GetString("medd1090", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1091() As String
            Get
                Return ResourceManager.GetString("medd1091", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1092() As String
            Get
                Return ResourceManager.GetString("medd1092", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1095() As String
            Get
                Return ResourceManager.GetString("medd1095", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1096() As String
            Get
                Return ResourceManager.GetString("medd1096", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1097() As String
            Get
                Return ResourceManager.GetString("medd1097", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1102() As String
            Get
                Return ResourceManager.GetString("medd1102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1103() As String
            Get
                Return ResourceManager.GetString("medd1103", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1104() As String
            Get
                Return ResourceManager.GetString("medd1104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1105() As String
            Get
                Return ResourceManager.GetString("medd1105", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1106() As String
            Get
                Return ResourceManager.GetString("medd1106", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1107() As String
            Get
                Return ResourceManager.GetString("medd1107", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1108() As String
            Get
                Return ResourceManager.GetString("medd1108", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1109() As String
            Get
                Return ResourceManager.GetString("medd1109", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1110() As String
            Get
                Return ResourceManager.GetString("medd1110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1111() As String
            Get
                Return ResourceManager.GetString("medd1111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1112_1113() As String
            Get
                Return ResourceManager.GetString("medd1112_1113", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1114_1115() As String
            Get
                Return ResourceManager.GetString("medd1114_1115", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1116() As String
            Get
                Return ResourceManager.GetString("medd1116", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1117_1118() As String
            Get
                Return ResourceManager.GetString("medd1117_1118", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1119() As String
            Get
                Return ResourceManager.GetString("medd1119", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1120_1121() As String
            Get
                Return ResourceManager.GetString("medd1120_1121", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1122() As String
            Get
                Return ResourceManager.GetString("medd1122", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1123() As String
            Get
                Return ResourceManager.GetString("medd1123", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1124a() As String
            Get
                Return ResourceManager.GetString("medd1124a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1124b() As String
            Get
                Return ResourceManager.GetString("medd1124b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1124c() As String
            Get
                Return ResourceManager.GetString("medd1124c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1124d() As String
            Get
                Return ResourceManager.GetString("medd1124d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1124e() As String
            Get
                Return ResourceManager.GetString("medd1124e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125a() As String
            Get
                Return ResourceManager.GetString("medd1125a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125b() As String
            Get
                Return ResourceManager.GetString("medd1125b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125c() As String
            Get
                Return ResourceManager.GetString("medd1125c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125d() As String
            Get
                Return ResourceManager.GetString("medd1125d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125e() As String
            Get
                Return ResourceManager.GetString("medd1125e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1125f() As String
            Get
                Return ResourceManager.GetString("medd1125f", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1126() As String
            Get
                Return ResourceManager.GetString("medd1126", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1127() As String
            Get
                Return ResourceManager.GetString("medd1127", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1128() As String
            Get
                Return ResourceManager.GetString("medd1128", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1129a() As String
            Get
                Return ResourceManager.GetString("medd1129a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1129b() As String
            Get
                Return ResourceManager.GetString("medd1129b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1129c() As String
            Get
                Return ResourceManager.GetString("medd1129c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1129d() As String
            Get
                Return ResourceManager.GetString("medd1129d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1200() As String
            Get
                Return ResourceManager.GetString("medd1200", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1203_1204() As String
            Get
                Return ResourceManager.GetString("medd1203_1204", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1205() As String
            Get
                Return ResourceManager.GetString("medd1205", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1206() As String
            Get
                Return ResourceManager.GetString("medd1206", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1207() As String
            Get
                Return ResourceManager.GetString("medd1207", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd1208() As String
            Get
                Return ResourceManager.GetString("medd1208", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2000() As String
            Get
                Return ResourceManager.GetString("medd2000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2001() As String
            Get
                Return ResourceManager.GetString("medd2001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2002() As String
            Get
                Return ResourceManager.GetString("medd2002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2004() As String
            Get
                Return ResourceManager.GetString("medd2004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2010() As String
            Get
                Return ResourceManager.GetString("medd2010", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2011() As String
            Get
                Return ResourceManager.GetString("medd2011", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2020() As String
            Get
                Return ResourceManager.GetString("medd2020", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2021() As String
            Get
                Return ResourceManager.GetString("medd2021", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2022() As String
            Get
                Return ResourceManager.GetString("medd2022", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2023() As String
            Get
                Return ResourceManager.GetString("medd2023", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2027() As String
            Get
                Return ResourceManager.GetString("medd2027", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2029() As String
            Get
                Return ResourceManager.GetString("medd2029", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2040() As String
            Get
                Return ResourceManager.GetString("medd2040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2041() As String
            Get
                Return ResourceManager.GetString("medd2041", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2045() As String
            Get
                Return ResourceManager.GetString("medd2045", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2047() As String
            Get
                Return ResourceManager.GetString("medd2047", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2060() As String
            Get
                Return ResourceManager.GetString("medd2060", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2061() As String
            Get
                Return ResourceManager.GetString("medd2061", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2071() As String
            Get
                Return ResourceManager.GetString("medd2071", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2080() As String
            Get
                Return ResourceManager.GetString("medd2080", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2081() As String
            Get
                Return ResourceManager.GetString("medd2081", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2082() As String
            Get
                Return ResourceManager.GetString("medd2082", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2083() As String
            Get
                Return ResourceManager.GetString("medd2083", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2084() As String
            Get
                Return ResourceManager.GetString("medd2084", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2085() As String
            Get
                Return ResourceManager.GetString("medd2085", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2087() As String
            Get
                Return ResourceManager.GetString("medd2087", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2088() As String
            Get
                Return ResourceManager.GetString("medd2088", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2090() As String
            Get
                Return ResourceManager.GetString("medd2090", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2091() As String
            Get
                Return ResourceManager.GetString("medd2091", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2092() As String
            Get
                Return ResourceManager.GetString("medd2092", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2093() As String
            Get
                Return ResourceManager.GetString("medd2093", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2100() As String
            Get
                Return ResourceManager.GetString("medd2100", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2101a() As String
            Get
                Return ResourceManager.GetString("medd2101a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2101b() As String
            Get
                Return ResourceManager.GetString("medd2101b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2101c() As String
            Get
                Return ResourceManager.GetString("medd2101c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2111() As String
            Get
                Return ResourceManager.GetString("medd2111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2112() As String
            Get
                Return ResourceManager.GetString("medd2112", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2113a() As String
            Get
                Return ResourceManager.GetString("medd2113a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2113b() As String
            Get
                Return ResourceManager.GetString("medd2113b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2113c() As String
            Get
                Return ResourceManager.GetString("medd2113c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2114() As String
            Get
                Return ResourceManager.GetString("medd2114", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2130() As String
            Get
                Return ResourceManager.GetString("medd2130", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2131() As String
            Get
                Return ResourceManager.GetString("medd2131", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2134() As String
            Get
                Return ResourceManager.GetString("medd2134", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2140() As String
            Get
                Return ResourceManager.GetString("medd2140", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2150() As String
            Get
                Return ResourceManager.GetString("medd2150", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2151() As String
            Get
                Return ResourceManager.GetString("medd2151", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2152() As String
            Get
                Return ResourceManager.GetString("medd2152", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2153() As String
            Get
                Return ResourceManager.GetString("medd2153", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2154() As String
            Get
                Return ResourceManager.GetString("medd2154", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2155() As String
            Get
                Return ResourceManager.GetString("medd2155", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2160() As String
            Get
                Return ResourceManager.GetString("medd2160", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2162() As String
            Get
                Return ResourceManager.GetString("medd2162", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2163() As String
            Get
                Return ResourceManager.GetString("medd2163", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2164() As String
            Get
                Return ResourceManager.GetString("medd2164", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2165() As String
            Get
                Return ResourceManager.GetString("medd2165", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2166() As String
            Get
                Return ResourceManager.GetString("medd2166", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2168() As String
            Get
                Return ResourceManager.GetString("medd2168", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2169() As String
            Get
                Return ResourceManager.GetString("medd2169", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2171() As String
            Get
                Return ResourceManager.GetString("medd2171", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2172() As String
            Get
                Return ResourceManager.GetString("medd2172", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2173() As String
            Get
                Return ResourceManager.GetString("medd2173", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2174() As String
            Get
                Return ResourceManager.GetString("medd2174", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2175() As String
            Get
                Return ResourceManager.GetString("medd2175", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2176() As String
            Get
                Return ResourceManager.GetString("medd2176", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2179() As String
            Get
                Return ResourceManager.GetString("medd2179", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2180() As String
            Get
                Return ResourceManager.GetString("medd2180", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2210() As String
            Get
                Return ResourceManager.GetString("medd2210", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2211() As String
            Get
                Return ResourceManager.GetString("medd2211", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2212() As String
            Get
                Return ResourceManager.GetString("medd2212", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2213() As String
            Get
                Return ResourceManager.GetString("medd2213", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2214() As String
            Get
                Return ResourceManager.GetString("medd2214", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2215() As String
            Get
                Return ResourceManager.GetString("medd2215", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2216() As String
            Get
                Return ResourceManager.GetString("medd2216", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2230() As String
            Get
                Return ResourceManager.GetString("medd2230", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2231() As String
            Get
                Return ResourceManager.GetString("medd2231", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2232() As String
            Get
                Return ResourceManager.GetString("medd2232", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2233a() As String
            Get
                Return ResourceManager.GetString("medd2233a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2233b() As String
            Get
                Return ResourceManager.GetString("medd2233b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2233c() As String
            Get
                Return ResourceManager.GetString("medd2233c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd2240() As String
            Get
                Return ResourceManager.GetString("medd2240", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3000() As String
            Get
                Return ResourceManager.GetString("medd3000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd30001() As String
            Get
                Return ResourceManager.GetString("medd30001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3010() As String
            Get
                Return ResourceManager.GetString("medd3010", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3011() As String
            Get
                Return ResourceManager.GetString("medd3011", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3012() As String
            Get
                Return ResourceManager.GetString("medd3012", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3013() As String
            Get
                Return ResourceManager.GetString("medd3013", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3014() As String
            Get
                Return ResourceManager.GetString("medd3014", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3015() As String
            Get
                Return ResourceManager.GetString("medd3015", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3016() As String
            Get
                Return ResourceManager.GetString("medd3016", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3017() As String
            Get
                Return ResourceManager.GetString("medd3017", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3020() As String
            Get
                Return ResourceManager.GetString("medd3020", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3021() As String
            Get
                Return ResourceManager.GetString("medd3021", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3030() As String
            Get
                Return ResourceManager.GetString("medd3030", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3031() As String
            Get
                Return ResourceManager.GetString("medd3031", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3040() As String
            Get
                Return ResourceManager.GetString("medd3040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3041() As String
            Get
                Return ResourceManager.GetString("medd3041", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3042() As String
            Get
                Return ResourceManager.GetString("medd3042", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3044() As String
            Get
                Return ResourceManager.GetString("medd3044", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3045() As String
            Get
                Return ResourceManager.GetString("medd3045", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3046() As String
            Get
                Return ResourceManager.GetString("medd3046", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3047() As String
            Get
                Return ResourceManager.GetString("medd3047", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3048() As String
            Get
                Return ResourceManager.GetString("medd3048", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3049() As String
            Get
                Return ResourceManager.GetString("medd3049", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3050() As String
            Get
                Return ResourceManager.GetString("medd3050", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3051() As String
            Get
                Return ResourceManager.GetString("medd3051", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3052() As String
            Get
                Return ResourceManager.GetString("medd3052", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3053() As String
            Get
                Return ResourceManager.GetString("medd3053", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3054() As String
            Get
                Return ResourceManager.GetString("medd3054", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3055() As String
            Get
                Return ResourceManager.GetString("medd3055", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3056a() As String
            Get
                Return ResourceManager.GetString("medd3056a", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
