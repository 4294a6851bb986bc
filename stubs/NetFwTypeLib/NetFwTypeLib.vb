' Stand-in for the Windows Firewall type library (NetFwTypeLib): plain interfaces, no COM on this machine.
Namespace Global.NetFwTypeLib

    ''' <summary>방화벽 관리자 (HNetCfg.FwMgr)</summary>
    Public Interface INetFwMgr
        ReadOnly Property LocalPolicy As INetFwPolicy
    End Interface

    ''' <summary>로컬 방화벽 정책</summary>
    Public Interface INetFwPolicy
        ReadOnly Property CurrentProfile As INetFwProfile
    End Interface

    ''' <summary>현재 방화벽 프로필</summary>
    Public Interface INetFwProfile
        ReadOnly Property GloballyOpenPorts As INetFwOpenPorts
    End Interface

    ''' <summary>전역으로 열린 포트 목록 (INetFwOpenPort 의 열거)</summary>
    Public Interface INetFwOpenPorts
        Inherits IEnumerable
    End Interface

    ''' <summary>열린 포트 하나</summary>
    Public Interface INetFwOpenPort
        ReadOnly Property Port As Integer
    End Interface

End Namespace
