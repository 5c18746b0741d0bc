' Stand-in for SAPI 4.0 (ACTIVEVOICEPROJECTLib.DirectSS), speaking with espeak-ng.
Namespace ACTIVEVOICEPROJECTLib
    Public Class DirectSS
    End Class
End Namespace
