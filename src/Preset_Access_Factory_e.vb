''' <summary>
''' The preset access that the factory setup stores in bits 0-1 of Flags A; erased flash reads 3.
''' </summary>
Public Enum Preset_Access_Factory_e
    RB_Preset_Access_Factory_allowed = 0
    RB_Preset_Access_Factory_denied = 1
    RB_Preset_Access_User_can_decide = 3
End Enum
