-- Tables and rows that the maker-library stand-ins (stubs/cspModCommon, stubs/cspLogin) read.
-- Loaded first by setup-db.sh; every statement is idempotent.
--   setup     : server settings, su_kwamok '00' + su_no -> WSREC (DbConLoad; SetupN = su_no N, Setup5 = '058',
--               named fields 201..232, see modCommon.WsSetupNo), ServerSetupRead, SetupData.
--   saup      : the hospital(s) (사업장) -> WKSREC(saup_no): Yoyangno (요양기관번호), kSetup10/11; WSREC.HosName.
--   usr       : users; usr_pass = SHA2(password, 256) (hex); usr_auth/usr_select/... = '1' for a right.
--   baselist  : settings store (clsBaseList, BaseListDataRead), key (bl_gubun, bl_code).
--   loginacclog: login/logout rows (LoginLogInsert_In/_Out); lal_auto = userRecord.logAuto.
--   authlog, suga, programlist: created by BaseTableCreate as well; the same form here.
--   cs2002log.baselistlog: every clsBaseList change.
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS cs2002log CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE cs2002;

CREATE TABLE IF NOT EXISTS setup (
    su_kwamok VARCHAR(2)   NOT NULL DEFAULT '',
    su_no     VARCHAR(3)   NOT NULL DEFAULT '',
    su_myung  VARCHAR(100) NOT NULL DEFAULT '',
    su_value  VARCHAR(255) NOT NULL DEFAULT '',
    su_image  LONGBLOB,
    PRIMARY KEY (su_kwamok, su_no)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS saup (
    saup_no       INT          NOT NULL,
    saup_yoyangno VARCHAR(20)  NOT NULL DEFAULT '',
    saup_name     VARCHAR(100) NOT NULL DEFAULT '',
    saup_setup10  VARCHAR(10)  NOT NULL DEFAULT '',
    saup_setup11  VARCHAR(10)  NOT NULL DEFAULT '',
    PRIMARY KEY (saup_no)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS usr (
    usr_id          VARCHAR(30)  NOT NULL,
    usr_pass        VARCHAR(64)  NOT NULL DEFAULT '',
    usr_name        VARCHAR(50)  NOT NULL DEFAULT '',
    usr_bu          VARCHAR(10)  NOT NULL DEFAULT '',
    usr_jinchal     VARCHAR(10)  NOT NULL DEFAULT '',
    usr_part        VARCHAR(10)  NOT NULL DEFAULT '',
    usr_readingauth VARCHAR(2)   NOT NULL DEFAULT '',
    usr_auth        CHAR(1)      NOT NULL DEFAULT '0',
    usr_select      CHAR(1)      NOT NULL DEFAULT '0',
    usr_insert      CHAR(1)      NOT NULL DEFAULT '0',
    usr_update      CHAR(1)      NOT NULL DEFAULT '0',
    usr_delete      CHAR(1)      NOT NULL DEFAULT '0',
    usr_print       CHAR(1)      NOT NULL DEFAULT '0',
    usr_stop        VARCHAR(8)   NOT NULL DEFAULT '',
    PRIMARY KEY (usr_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS baselist (
    bl_gubun VARCHAR(50)  NOT NULL,
    bl_code  VARCHAR(100) NOT NULL DEFAULT '',
    bl_myung TEXT,
    bl_user  VARCHAR(100) NOT NULL DEFAULT '',
    bl_etc1  TEXT,
    bl_etc2  TEXT,
    bl_etc3  TEXT,
    bl_etc4  TEXT,
    bl_etc5  TEXT,
    bl_image LONGBLOB,
    PRIMARY KEY (bl_gubun, bl_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS loginacclog (
    lal_auto     BIGINT       NOT NULL AUTO_INCREMENT,
    lal_user     VARCHAR(30)  NOT NULL DEFAULT '',
    lal_program  VARCHAR(100) NOT NULL DEFAULT '',
    lal_computer VARCHAR(100) NOT NULL DEFAULT '',
    lal_ip       VARCHAR(50)  NOT NULL DEFAULT '',
    lal_indate   DATETIME     NULL,
    lal_outdate  DATETIME     NULL,
    lal_etc      VARCHAR(255) NOT NULL DEFAULT '',
    PRIMARY KEY (lal_auto),
    KEY loginacclog_user (lal_user, lal_indate)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS authlog (
    al_auto     BIGINT       NOT NULL AUTO_INCREMENT,
    al_date     DATETIME     NULL,
    al_user     VARCHAR(30)  NOT NULL DEFAULT '',
    al_promyung VARCHAR(100) NOT NULL DEFAULT '',
    al_auth     VARCHAR(10)  NOT NULL DEFAULT '',
    al_editor   VARCHAR(30)  NOT NULL DEFAULT '',
    al_computer VARCHAR(100) NOT NULL DEFAULT '',
    PRIMARY KEY (al_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS suga (
    su_code  VARCHAR(20)  NOT NULL,
    su_hcode VARCHAR(2)   NOT NULL DEFAULT '',
    su_mcode VARCHAR(20)  NOT NULL DEFAULT '',
    su_myung VARCHAR(200) NOT NULL DEFAULT '',
    su_ymd   VARCHAR(8)   NOT NULL DEFAULT '',
    PRIMARY KEY (su_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS programlist (
    pl_file    VARCHAR(100) NOT NULL,
    pl_version VARCHAR(20)  NOT NULL DEFAULT '',
    pl_path    VARCHAR(255) NOT NULL DEFAULT '',
    pl_size    BIGINT       NOT NULL DEFAULT 0,
    pl_date    VARCHAR(14)  NOT NULL DEFAULT '',
    PRIMARY KEY (pl_file)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cs2002log.baselistlog (
    bll_auto     BIGINT       NOT NULL AUTO_INCREMENT,
    bll_db       VARCHAR(64)  NOT NULL DEFAULT '',
    bll_action   CHAR(1)      NOT NULL DEFAULT '',
    bll_gubun    VARCHAR(50)  NOT NULL DEFAULT '',
    bll_code     VARCHAR(100) NOT NULL DEFAULT '',
    bll_myung    TEXT,
    bll_etc1     TEXT,
    bll_computer VARCHAR(100) NOT NULL DEFAULT '',
    bll_date     DATETIME     NULL,
    PRIMARY KEY (bll_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The hospital: one 사업장 with its 요양기관번호.
INSERT IGNORE INTO saup (saup_no, saup_yoyangno, saup_name, saup_setup10, saup_setup11)
VALUES (1, '12345678', '텔테의원', '', 'N');

-- Administrator: password admin1234, every right, master settings (part 9).
INSERT IGNORE INTO usr (usr_id, usr_pass, usr_name, usr_bu, usr_jinchal, usr_part, usr_readingauth,
                        usr_auth, usr_select, usr_insert, usr_update, usr_delete, usr_print, usr_stop)
VALUES ('ADMINISTRATOR', SHA2('admin1234', 256), '관리자', '', '01', '9', '', '1', '1', '1', '1', '1', '1', '');

-- Server settings read into WSREC (kwamok '00').
INSERT IGNORE INTO setup (su_kwamok, su_no, su_myung, su_value) VALUES
('00', '018', 'Setup18',            'N'),
('00', '030', 'Setup30 인증서설치',  'N'),
('00', '033', 'Setup33 공유폴더',    ''),
('00', '058', 'Setup5 개원시간',     '09:00'),
('00', '059', 'Setup59 프로그램버전', '2026.12.15'),
('00', '091', 'Setup91 수술',        'N'),
('00', '098', '최신버전',            '2026.12.15'),
('00', '104', 'Setup104 요양병원',   'N'),
('00', '121', 'Setup121 로그인',     ''),
('00', '159', 'Setup159',            ''),
('00', '160', 'Setup160',            ''),
('00', '234', 'Setup234',            ''),
('00', '240', 'Setup240',            'N'),
('00', '201', 'HanbangYn 한방',      'N'),
('00', '202', 'NonYn 비급여',        'Y'),
('00', '203', 'HanLocalYn',          'N'),
('00', '204', 'IbwonYn 입원',        'N'),
('00', '205', 'YakukYn 약국',        'N'),
('00', '206', 'JusasilYn 주사실',    'N'),
('00', '207', 'GumsasilYn 검사실',   'N'),
('00', '208', 'IhakYn 물리치료실',   'N'),
('00', '209', 'XrayYn 방사선실',     'N'),
('00', '210', 'PandokYn 판독',       'N'),
('00', '211', 'ChimguUse 침구실',    'N'),
('00', '212', 'InfoYn',              'N'),
('00', '213', 'InfoJW01',            'N'),
('00', '214', 'PassYn 로그인유지',   'N'),
('00', '215', 'AutoRegist 접수연동', 'N'),
('00', '216', 'ARinterlockP',        ''),
('00', '217', 'ChurbangPrtProg',     ''),
('00', '218', 'NewByEntry',          'N'),
('00', '219', 'UseChuna 추나',       'N'),
('00', '220', 'YoungsuPrt',          'N'),
('00', '221', 'preCheckUsing',       'N'),
('00', '222', 'preCheckSite',        ''),
('00', '223', 'Kiosk 키오스크',      'N'),
('00', '224', 'UseReading 판독요청', 'N'),
('00', '225', 'MedihomeUsePC',       'N'),
('00', '226', 'MedihomePCgubun',     ''),
('00', '227', 'HyPrint_InForm',      ''),
('00', '228', 'YakukPrint_InForm',   ''),
('00', '229', 'YakukPrint_InTrue',   'N'),
('00', '231', 'MisDir',              'mis'),
('00', '232', 'JinryoDir',           'jin');
