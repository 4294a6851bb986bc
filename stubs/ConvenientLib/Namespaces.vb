' Stand-in for ConvenientLib.SharedModule: imported by the program, nothing of it is used.
Namespace Global.ConvenientLib.SharedModule
End Namespace
