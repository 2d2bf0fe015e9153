''' <summary>
''' What both test classes share.
''' </summary>
Module Testhilfe
    ''' <summary>The program's own settings, My.Settings in its files.</summary>
    ReadOnly Property Einstellung As SF_FixFotokalender.My.MySettings
        Get
            Return SF_FixFotokalender.My.MySettings.Default
        End Get
    End Property
End Module
