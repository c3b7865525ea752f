Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property medd3056b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3056b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3057() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3057", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3058() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3058", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3059() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3059", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3060() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3060", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3061() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3061", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3062() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3062", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3063() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3063", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3064() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3064", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3065() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3065", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3066() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3066", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3069() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3069", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3070() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3070", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3081() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3081", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3082() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3082", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3083a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3083a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3083b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3083b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3100() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3100", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3101() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3101", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3102() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3102", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3105() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3105", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3107a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3107a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3107b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3107b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3120() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3120", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd31201() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd31201", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3121() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3121", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3122a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3122a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3122b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3122b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3123() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3123", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3124() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3124", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3125a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3125a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3125b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3125b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3128() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3128", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3129() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3129", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3131a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3131a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3131b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3131b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3132() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3132", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3134a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3134a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3134b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3134b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3140() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3140", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3141() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3141", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3142() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3142", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3143() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3143", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3144() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3144", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3145() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3145", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3146() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3146", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3147() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3147", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3148() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3148", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3160() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3160", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3161() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3161", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3162() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3162", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3163() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3163", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3164() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3164", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3165() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3165", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3166() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3166", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3180() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3180", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3182() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3182", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3183() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3183", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3185() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3185", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3200() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3200", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3201() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3201", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3202() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3202", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3203() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3203", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3204() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3204", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3205() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3205", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3206() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3206", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3207() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3207", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3208() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3208", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3209() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3209", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3210() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3210", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3211() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3211", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3212() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3212", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3213() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3213", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3214() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3214", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3215() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3215", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3216() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3216", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3217() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3217", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3218a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3218a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3218b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3218b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3219() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3219", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3220() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3220", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3221() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3221", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3222() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3222", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3223() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3223", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3224() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3224", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3225() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3225", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3226() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3226", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3227() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3227", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3228() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3228", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3229a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3229a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3229b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3229b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3230() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3230", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3231() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3231", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3260() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3260", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3261() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3261", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3280() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3280", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3282() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3282", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3283a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3283a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3283b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3283b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3285() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3285", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3286a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3286a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3286b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3286b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3287a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3287a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3287b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3287b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3288() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3288", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3300() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3300", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3301a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3301a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3301b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3301b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3302() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3302", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3303() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3303", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3304() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3304", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3305() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3305", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3306a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3306a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3306b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3306b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3308() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3308", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3320a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3320a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3320b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3320b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3320c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3320c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3321a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3321a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3321b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3321b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3321c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3321c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3321d() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3321d", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3322() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3322", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3341() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3341", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3342a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3342a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3342b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3342b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3361() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3361", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3362() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3362", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3363() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3363", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3380() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3380", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3382() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3382", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3385() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3385", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3386a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3386a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3386b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3386b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3387() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3387", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3388() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3388", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3400a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3400a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3400b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3400b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3400c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3400c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3400d() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3400d", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3400e() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3400e", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3420() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3420", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3440() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3440", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3441() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3441", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3442a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3442a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3442b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3442b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3443() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3443", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3444() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3444", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3445() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3445", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3446() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3446", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3447() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3447", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3448() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3448", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3449() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3449", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3450() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3450", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3451() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3451", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3452() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3452", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3453() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3453", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3454() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3454", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3455() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3455", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3460() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3460", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3461a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3461a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3461b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3461b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3462() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3462", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3463() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3463", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3464() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3464", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3465a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3465a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3465b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3465b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3466() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3466", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3467() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3467", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3468() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3468", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3469() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3469", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3470() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3470", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3471() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3471", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3472() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3472", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3473() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3473", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3474() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3474", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3475() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3475", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3476() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3476", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3477() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3477", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3478() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3478", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3490() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3490", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3491a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3491a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3491b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3491b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3492() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3492", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3493() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3493", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3494() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3494", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3495a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3495a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3495b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3495b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3496() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3496", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3497() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3497", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3498() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3498", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3499() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3499", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3500() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3500", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3501() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3501", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3502() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3502", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3504() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3504", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3505() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3505", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3506() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3506", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3507() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3507", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3508() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3508", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3509() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3509", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3520() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3520", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3521() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3521", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3540() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3540", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3541() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3541", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3542a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3542a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3542b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3542b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3542c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3542c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3543a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3543a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3543b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3543b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3543c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3543c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3543d() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3543d", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3550() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3550", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3550a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3550a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3550b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3550b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3550c() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3550c", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3551() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3551", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3552() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3552", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3553() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3553", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3554() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3554", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3560() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3560", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3650() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3650", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3650a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3650a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3650b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3650b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3700() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3700", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd3701() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd3701", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4000() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4000", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4010() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4010", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4100() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4100", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4101() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4101", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4102() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4102", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4103() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4103", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4104() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4104", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4105() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4105", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4201() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4201", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4202() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4202", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4203() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4203", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4204() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4204", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4205() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4205", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4420() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4420", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4421() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4421", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4422() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4422", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4423() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4423", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4424() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4424", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4425() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4425", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4426() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4426", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4427() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4427", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4430() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4430", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4431() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4431", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4432() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4432", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4433() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4433", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4434() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4434", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4435() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4435", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4436() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4436", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4437() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4437", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4438() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4438", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4439() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4439", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd4440() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd4440", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5000a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5000a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5000b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5000b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5001() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5001", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5002() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5002", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5003a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5003a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5003b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5003b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5004() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5004", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5005() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5005", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5006() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5006", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5007() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5007", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5008a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5008a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5008b() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5008b", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property medd5009a() As String
            Get
                Return Global.Melnovik.My.Resources.Resources.ResourceManager.GetString("medd5009a", Global.Melnovik.My.Resources.Resources.resourceCulture)
            End Get
        End Property
    End Module
End Namespace
