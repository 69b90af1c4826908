' Pairs Write and Read for binary message serialization within the assembly.
Namespace Messages

Friend Interface IBinarySerialized

  Sub Write(ByVal writer As System.IO.BinaryWriter)

  Sub Read(ByVal reader As System.IO.BinaryReader)

End Interface

End Namespace
