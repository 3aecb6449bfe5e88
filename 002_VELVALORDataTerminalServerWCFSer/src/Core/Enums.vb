Namespace Global.VELVALOR.DataTerminal.Server.Core.Enums
    ''' <summary>
    ''' The carriers a parcel is sent with through NeoShip. The value is NeoShip's shipper id, the
    ''' {shipper_id} of the package path. Ceska_Posta is the default wherever the carrier is unknown.
    ''' </summary>
    Public Enum NeoshipDopravy
        GLS = 1
        SPS = 2
        Packeta = 3
        Kurier123 = 4
        DPD = 5
        Ceska_Posta = 6
    End Enum
End Namespace
