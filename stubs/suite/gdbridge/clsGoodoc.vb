' Stand-in for gdbridge.dll (loaded by file name): clsGoodoc, the reservation-link object that frmMain hands to the reception and consultation programs.
Namespace Global.gdbridge

    ''' <summary>자동접수 연동(1) 개체: 접수·진료 프로그램에 넘겨질 뿐, 이 프로그램이 부르는 멤버는 없다.</summary>
    Public Class clsGoodoc
    End Class

End Namespace
