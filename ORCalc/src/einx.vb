''' <summary>
''' Fuel indices, in the order of ORCFile's fuel list (ORCFile.Sub New) and of its fuel arrays.
''' </summary>
Friend Enum einx
    GL1_Elec = 0
    GL1_Gas = 1
    GL1_LPG = 2
    GL1_Biogas = 3
    GL1_Oil = 4
    GL1_Coal = 5
    GL1_Anthracite = 6
    GL1_Smokeless = 7
    GL1_Biomass = 8
    Other = 9
    DH = 10
    DC = 11
End Enum
