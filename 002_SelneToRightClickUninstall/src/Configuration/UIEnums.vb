' The stored colour mode and accent colour choices. Lumos and Nox are the user's light and dark
' choices and System follows Windows; Yeans (light) and No (dark) are what EffectiveAppUIMode
' resolves them to. Each accent colour is its packed ARGB value; Auto and User pick the default.
Namespace Configuration

    Friend Enum UIColorMode
        Lumos
        Nox
        System
        Yeans
        No
    End Enum

    Friend Enum UIAccentColor
        Auto = 0
        User = 1
        OrangeRed = &HFFFF4500
        Rust = &HFFDA3B01
        ModRed = &HFFFF4343
        BrickRed = &HFFD13438
        PaleRed = &HFFE74856
        Red = &HFFE81123
        PlumLight = &HFFE3008C
        Plum = &HFFBF0077
        OrchidLight = &HFFC239B3
        Orchid = &HFF9A0089
        Blue = &HFF0078D7
        NavyBlue = &HFF0063B1
        IrisPastel = &HFF8764B8
        IrisSpring = &HFF744DA9
        VioletRedLight = &HFFB146C2
        VioletRed = &HFF881798
        Seafoam = &HFF00B7C3
        SeafoamTeal = &HFF038387
        MintLight = &HFF00B294
        MintDark = &HFF018574
        TurfGreen = &HFF00CC6A
        SportGreen = &HFF10893E
        MeadowGreen = &HFF498205
        Green = &HFF107C10
    End Enum

End Namespace
