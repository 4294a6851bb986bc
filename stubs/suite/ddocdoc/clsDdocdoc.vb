' Stand-in for ddocdoc.dll (loaded by file name): clsDdocdoc, the reservation-link object that frmMain hands to the reception and consultation programs.
Namespace Global.ddocdoc

    ''' <summary>자동접수 연동(2) 개체: 접수·진료 프로그램에 넘겨질 뿐, 이 프로그램이 부르는 멤버는 없다.</summary>
    Public Class clsDdocdoc
    End Class

End Namespace
