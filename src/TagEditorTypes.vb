' Small types that TagEditor and AudioTagEditor name: the ID3v2 header version and the tag
' holder of their private structures.

Friend Enum EnumHEADER2Type
    ID3v22 = 2
    ID3v23 = 3
    ID3v24 = 4
End Enum

Friend NotInheritable Class TagData
    Public Version As EnumHEADER2Type
    Public Tag As TagLib.Tag
End Class
