-- Schema and rows of the tables that the program's own code (src/*.vb) reads but does not create,
-- and the stand-in of the vendor's central server "cpm" (holding no A/S contract for any hospital).
-- Loaded by setup-db.sh after 10_maker.sql. Every statement is idempotent.

SET NAMES utf8mb4;

CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE cs2002;

-- 메뉴: frmMain.ChecksAndMenu.vb MainMenuTagSetting/Create_MtPnlSubItems, frmMain.MenuPathAndNotices.vb ProgramRead, clsProNewChg.
-- pro_index 0 = main tile (pro_group = tile caption), 1 = sub-group tile, 2 = program.
-- A sub-group row and its programs share pro_groupseq; its programs have pro_subgroupseq <> 0.
-- Programs directly under a main tile have pro_subgroupseq = 0.
-- pro_hanbang 0 = 양방/한방 공통, 1 = 양방, 2 = 한방 (clsProNewChg corrects the values once).
CREATE TABLE IF NOT EXISTS pronew (
    pro_seq         INT          NOT NULL,
    pro_code        VARCHAR(20)  NOT NULL,
    pro_index       CHAR(1)      NOT NULL DEFAULT '2',
    pro_group       VARCHAR(50)  NOT NULL DEFAULT '',
    pro_myung       VARCHAR(100) NOT NULL DEFAULT '',
    pro_groupseq    INT          NOT NULL DEFAULT 0,
    pro_subgroupseq INT          NOT NULL DEFAULT 0,
    pro_hanbang     CHAR(1)      NOT NULL DEFAULT '0',
    pro_kind        CHAR(1)      NOT NULL DEFAULT '0',
    pro_dismenu     CHAR(1)      NOT NULL DEFAULT '0',
    pro_dislogin    CHAR(1)      NOT NULL DEFAULT '0',
    pro_etc1        VARCHAR(50)  NOT NULL DEFAULT '',
    PRIMARY KEY (pro_seq, pro_code, pro_index),
    KEY pronew_myung (pro_myung)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

INSERT IGNORE INTO pronew (pro_seq, pro_code, pro_index, pro_group, pro_myung, pro_groupseq, pro_subgroupseq, pro_hanbang) VALUES
-- main tiles (frmMain.Designer.vb) and the two menu groups of the settings and update menus
( 1, 'B0B0000001', '0', '빠른메뉴', '빠른메뉴', 0, 0, '0'),
( 2, 'C0C0000001', '0', '원무과',   '원무과',   0, 0, '0'),
( 3, 'D0D0000001', '0', '진료실',   '진료실',   0, 0, '0'),
( 4, 'E0E0000001', '0', '병동',     '병동',     0, 0, '0'),
( 5, 'F0F0000001', '0', '지원실',   '지원실',   0, 0, '0'),
( 6, 'G0G0000001', '0', '청구업무', '청구업무', 0, 0, '0'),
( 7, 'H0H0000001', '0', '기초자료', '기초자료', 0, 0, '0'),
( 9, 'J0J0000001', '0', '통계업무', '통계업무', 0, 0, '0'),
(10, 'K0K0000001', '0', '보조업무', '보조업무', 0, 0, '0'),
(11, 'L0L0000001', '0', '설정관리', '설정관리', 0, 0, '0'),
(12, 'M0M0000001', '0', '업데이트', '업데이트', 0, 0, '0'),
-- 원무과
( 2, 'C0C0000002', '2', '원무과', '접수실',          1, 0, '0'),
( 2, 'C0C0000003', '2', '원무과', '입원등록',        2, 0, '0'),
( 2, 'C0C0000004', '2', '원무과', '수납등록',        3, 0, '1'),
( 2, 'C0C0000005', '2', '원무과', '재원자명단',      4, 0, '0'),
( 2, 'C0C0000006', '2', '원무과', '퇴원자명단',      5, 0, '0'),
( 2, 'C0C0000007', '2', '원무과', '입퇴원현황',      6, 0, '0'),
( 2, 'C0C0000008', '2', '원무과', '진료비세부내역',  7, 0, '0'),
( 2, 'C0C0000009', '2', '원무과', '병실현황',        8, 0, '0'),
( 2, 'C0C0000010', '2', '원무과', '수납대장출력',    9, 0, '0'),
( 2, 'C0C0000011', '2', '원무과', '제증명',         10, 0, '0'),
( 2, 'C0C0000014', '2', '원무과', '발급번호대장',   11, 0, '0'),
( 2, 'C0C0000015', '2', '원무과', '진료비납부관리', 12, 0, '0'),
( 2, 'C0C0000016', '2', '원무과', '진료비납입확인', 13, 0, '0'),
( 2, 'C0C0000017', '2', '원무과', '진료대기자현황', 14, 0, '0'),
( 2, 'C0C0000018', '2', '원무과', '예약관리',       15, 0, '0'),
( 2, 'C0C0000021', '2', '원무과', '한방수납등록',   16, 0, '2'),
( 2, 'K0K2000002', '2', '원무과', '사용자관리',     17, 0, '0'),
-- 진료실
( 3, 'D0D0000002', '2', '진료실', '진료실',         1, 0, '1'),
( 3, 'D0D0000003', '2', '진료실', 'EMR뷰어',        2, 0, '0'),
( 3, 'D0D0000004', '2', '진료실', '한방진료실',     3, 0, '2'),
( 3, 'D0DA000010', '2', '진료실', '외래스테이션',   4, 0, '0'),
-- 병동
( 4, 'E0E0000002', '2', '병동', '병동등록',         1, 0, '0'),
( 4, 'E0E0000005', '2', '병동', '요양병원환자분류', 2, 0, '1'),
( 4, 'E0E0000006', '2', '병동', '한방병동등록',     3, 0, '2'),
( 4, 'E0E0000007', '2', '병동', 'DRG보고서',        4, 0, '0'),
-- 지원실
( 5, 'F0F0000002', '2', '지원실', '약국',            1, 0, '1'),
( 5, 'F0F0000003', '2', '지원실', '주사실',          2, 0, '1'),
( 5, 'F0F0000004', '2', '지원실', '검사실',          3, 0, '1'),
( 5, 'F0F0000005', '2', '지원실', '물리치료실',      4, 0, '1'),
( 5, 'F0F0000006', '2', '지원실', '방사선실',        5, 0, '1'),
( 5, 'F0F0000007', '2', '지원실', '방사선판독실',    6, 0, '1'),
( 5, 'F0F0000008', '2', '지원실', '수술실',          7, 0, '1'),
( 5, 'F0F0000012', '2', '지원실', '영양실',          8, 0, '0'),
( 5, 'F0F0000013', '2', '지원실', '사회사업실',      9, 0, '1'),
( 5, 'F0F0000014', '2', '지원실', '탕제실',         10, 0, '2'),
( 5, 'F0F0000015', '2', '지원실', '한방검사실',     11, 0, '2'),
( 5, 'F0F0000016', '2', '지원실', '한방물리치료실', 12, 0, '2'),
( 5, 'F0F0000017', '2', '지원실', '투석실',         13, 0, '1'),
( 5, 'F0F0000018', '2', '지원실', '한방침구실',     14, 0, '2'),
( 5, 'F0F0000019', '2', '지원실', '영상지원실',     15, 0, '1'),
( 5, 'F0F0000020', '2', '지원실', '내시경대기자',   16, 0, '1'),
( 5, 'F0F0000077', '2', '지원실', '건강검진',       17, 0, '1'),
( 5, 'F0F0000100', '2', '지원실', '검안실',         18, 0, '1'),
-- 청구업무
( 6, 'G0G0000002', '2', '청구업무', '청구업무',         1, 0, '0'),
( 6, 'G0G0000006', '2', '청구업무', '입원진료비등록',   2, 0, '1'),
( 6, 'G0G0000025', '2', '청구업무', '한방입원진료비등록', 3, 0, '2'),
-- 기초자료: sub-groups 1..4, then the programs directly under the tile
( 7, 'H0H1000001', '1', '기초자료', '약수가',            1, 0, '0'),
( 7, 'H0H1000002', '2', '기초자료', '약수가등록',        1, 1, '1'),
( 7, 'H0H1000004', '2', '기초자료', '한방약수가등록',    1, 2, '2'),
( 7, 'H0H2000001', '1', '기초자료', '수가코드',          2, 0, '0'),
( 7, 'H0H2000002', '2', '기초자료', '수가코드등록',      2, 1, '1'),
( 7, 'H0H2000005', '2', '기초자료', '한방수가코드등록',  2, 2, '2'),
( 7, 'H0H3000001', '1', '기초자료', '약속처방',          3, 0, '0'),
( 7, 'H0H3000002', '2', '기초자료', '약속처방등록',      3, 1, '1'),
( 7, 'H0H3000004', '2', '기초자료', '약속처방출력',      3, 2, '1'),
( 7, 'H0H3000005', '2', '기초자료', '한방약속처방등록',  3, 3, '2'),
( 7, 'H0H3000007', '2', '기초자료', '한방약속처방출력',  3, 4, '2'),
( 7, 'H0H4000001', '1', '기초자료', '재료시설',          4, 0, '0'),
( 7, 'H0H4000002', '2', '기초자료', '재료등록',          4, 1, '0'),
( 7, 'H0H4000005', '2', '기초자료', '시설신고현황',      4, 2, '0'),
( 7, 'H0H0000002', '2', '기초자료', '공휴일등록',       10, 0, '0'),
( 7, 'H0H0000003', '2', '기초자료', '기타코드등록',     11, 0, '1'),
( 7, 'H0H0000004', '2', '기초자료', '보험율등록',       12, 0, '0'),
( 7, 'H0H0000005', '2', '기초자료', 'EDI코드등록',      13, 0, '0'),
( 7, 'H0H0000006', '2', '기초자료', '의사등록',         14, 0, '0'),
( 7, 'H0H0000007', '2', '기초자료', '병실등록',         15, 0, '0'),
( 7, 'H0H0000009', '2', '기초자료', '병원정보등록',     16, 0, '0'),
( 7, 'H0H0000010', '2', '기초자료', '정액수가등록',     17, 0, '1'),
( 7, 'H0H0000011', '2', '기초자료', '한방기타코드등록', 18, 0, '2'),
( 7, 'H0H0000012', '2', '기초자료', '한방보험율등록',   19, 0, '2'),
( 7, 'H0H0000013', '2', '기초자료', '한방정액수가등록', 20, 0, '2'),
( 7, 'H0H0000014', '2', '기초자료', '한약처방등록',     21, 0, '2'),
( 7, 'H0H0000038', '2', '기초자료', '부서등록',         22, 0, '0'),
( 7, 'H0H0000039', '2', '기초자료', '상병코드등록',     23, 0, '1'),
( 7, 'H0H0000040', '2', '기초자료', 'DRG코드등록',      24, 0, '1'),
( 7, 'H0H5000002', '2', '기초자료', '우편번호등록',     25, 0, '0'),
-- 통계업무: sub-groups 1..3 (CspStat.TongMain_sub)
( 9, 'J0J1000001', '1', '통계업무', '원무통계',            1, 0, '0'),
( 9, 'J0J1000002', '2', '통계업무', '일일수납현황',        1, 1, '1'),
( 9, 'J0J1000003', '2', '통계업무', '월별수납현황',        1, 2, '1'),
( 9, 'J0J1000004', '2', '통계업무', '미수금현황',          1, 3, '1'),
( 9, 'J0J1000008', '2', '통계업무', '한방일일수납현황',    1, 4, '2'),
( 9, 'J0J1000009', '2', '통계업무', '한방월별수납현황',    1, 5, '2'),
( 9, 'J0J1000010', '2', '통계업무', '한방미수금현황',      1, 6, '2'),
( 9, 'J0J2000001', '1', '통계업무', '진료통계',            2, 0, '0'),
( 9, 'J0J2000002', '2', '통계업무', '일일환자현황',        2, 1, '1'),
( 9, 'J0J2000003', '2', '통계업무', '월별환자현황',        2, 2, '1'),
( 9, 'J0J2000004', '2', '통계업무', '진료과별환자현황',    2, 3, '0'),
( 9, 'J0J2000005', '2', '통계업무', '의사별진료현황',      2, 4, '1'),
( 9, 'J0J2000006', '2', '통계업무', '상병통계',            2, 5, '1'),
( 9, 'J0J2000007', '2', '통계업무', '처방통계',            2, 6, '1'),
( 9, 'J0J2000008', '2', '통계업무', '신환현황',            2, 7, '1'),
( 9, 'J0J2000009', '2', '통계업무', '지역별환자현황',      2, 8, '1'),
( 9, 'J0J2000010', '2', '통계업무', '연령별환자현황',      2, 9, '1'),
( 9, 'J0J2000020', '2', '통계업무', '한방일일환자현황',    2, 10, '2'),
( 9, 'J0J2000021', '2', '통계업무', '한방월별환자현황',    2, 11, '2'),
( 9, 'J0J2000023', '2', '통계업무', '한방의사별진료현황',  2, 12, '2'),
( 9, 'J0J2000024', '2', '통계업무', '한방상병통계',        2, 13, '2'),
( 9, 'J0J2000025', '2', '통계업무', '한방처방통계',        2, 14, '2'),
( 9, 'J0J2000026', '2', '통계업무', '한방신환현황',        2, 15, '2'),
( 9, 'J0J2000027', '2', '통계업무', '한방지역별환자현황',  2, 16, '2'),
( 9, 'J0J2000028', '2', '통계업무', '입원환자현황',        2, 17, '1'),
( 9, 'J0J2000029', '2', '통계업무', '퇴원환자현황',        2, 18, '1'),
( 9, 'J0J3000001', '1', '통계업무', '청구통계',            3, 0, '0'),
( 9, 'J0J3000002', '2', '통계업무', '청구현황',            3, 1, '0'),
( 9, 'J0J3000003', '2', '통계업무', '심사결과현황',        3, 2, '0'),
( 9, 'J0J3000004', '2', '통계업무', '삭감현황',            3, 3, '0'),
( 9, 'J0J3000005', '2', '통계업무', '청구대비수납현황',    3, 4, '0'),
-- 보조업무: sub-groups 1 (data) and 2 (users), then the programs directly under the tile
(10, 'K0K1000001', '1', '보조업무', '데이타관리',               1, 0, '0'),
(10, 'K0K1000002', '2', '보조업무', '데이타백업',               1, 1, '0'),
(10, 'K0K1000003', '2', '보조업무', '데이타복구',               1, 2, '0'),
(10, 'K0K1000004', '2', '보조업무', '데이타이동',               1, 3, '0'),
(10, 'K0K2000001', '1', '보조업무', '사용자및프로그램',         2, 0, '0'),
(10, 'K0K2000002', '2', '보조업무', '사용자관리',               2, 1, '0'),
(10, 'K0K2000003', '2', '보조업무', '프로그램관리',             2, 2, '0'),
(10, 'K0K2000005', '2', '보조업무', 'EMR환자이력',              2, 3, '0'),
(10, 'K0K0000002', '2', '보조업무', '고객관리(CRM)',           10, 0, '0'),
(10, 'K0K0000003', '2', '보조업무', '재고관리',                11, 0, '1'),
(10, 'K0K0000004', '2', '보조업무', '한방재고관리',            12, 0, '2'),
(10, 'K0K0000006', '2', '보조업무', '개인별출력',              13, 0, '0'),
(10, 'K0K0000007', '2', '보조업무', '공단환자목록',            14, 0, '0'),
(10, 'K0K0000008', '2', '보조업무', '공단자격조회목록',        15, 0, '0'),
(10, 'K0K0000013', '2', '보조업무', '기타수납',                16, 0, '0'),
(10, 'K0K0000014', '2', '보조업무', '대기자설정',              17, 0, '0'),
(10, 'K0K0000015', '2', '보조업무', '지원실대기자설정',        18, 0, '0'),
(10, 'K0K0000016', '2', '보조업무', '건강보험공단비급여보고',  19, 0, '0'),
(10, 'K0K0000017', '2', '보조업무', '건강보험공단의료비용조사', 20, 0, '0'),
(10, 'K0K0000018', '2', '보조업무', '적정성평가',              21, 0, '1'),
(10, 'K0KB000015', '2', '보조업무', '간식비관리',              22, 0, '0'),
-- 설정관리 menu (frmMain btnSettingSub*, captions = pro_myung, ProgramStart)
(11, 'L0L0000002', '2', '설정관리', '환경설정',             1, 0, '0'),
(11, 'L0L0000003', '2', '설정관리', '환경설정 Reset',       2, 0, '0'),
(11, 'L0L0000004', '2', '설정관리', '진료안내멘트등록',     3, 0, '0'),
(11, 'L0L0000005', '2', '설정관리', '진료기록부설정',       4, 0, '0'),
(11, 'L0L0000006', '2', '설정관리', '카드체크기 설정',      5, 0, '0'),
(11, 'L0L0000009', '2', '설정관리', '청구사전점검관련설정', 6, 0, '0'),
-- 업데이트 & 도움말 menu (frmMain btnUpdateSub*)
(12, 'M0M0000002', '2', '업데이트', '프로그램업데이트',     1, 0, '0'),
(12, 'M0M0000003', '2', '업데이트', '수가업데이트',         2, 0, '0'),
(12, 'M0M0000004', '2', '업데이트', '프로그램재설치',       3, 0, '0'),
(12, 'M0M0000005', '2', '업데이트', '약가업데이트',         4, 0, '0'),
(12, 'M0M0000006', '2', '업데이트', '재료업데이트',         5, 0, '0'),
(12, 'M0M0000007', '2', '업데이트', 'A/S계약',              6, 0, '0'),
(12, 'M0M0000009', '2', '업데이트', '공단공인인증성복사',   7, 0, '0'),
(12, 'M0M0000010', '2', '업데이트', '의료급여자격관련설치', 8, 0, '0'),
(12, 'M0M0000011', '2', '업데이트', 'DUR설치',              9, 0, '0'),
(12, 'M0M0000012', '2', '업데이트', '공단공인인증서저장',  10, 0, '0');

-- 권한: frmMain.ChecksAndMenu.vb (tiles of users other than ADMINISTRATOR/@SUPER), cspLogin authReadFromID.
CREATE TABLE IF NOT EXISTS authnew (
    auth_user     VARCHAR(30)  NOT NULL,
    auth_promyung VARCHAR(100) NOT NULL,
    auth_auth     CHAR(1)      NOT NULL DEFAULT '0',
    auth_select   CHAR(1)      NOT NULL DEFAULT '0',
    auth_delete   CHAR(1)      NOT NULL DEFAULT '0',
    auth_insert   CHAR(1)      NOT NULL DEFAULT '0',
    auth_update   CHAR(1)      NOT NULL DEFAULT '0',
    auth_print    CHAR(1)      NOT NULL DEFAULT '0',
    PRIMARY KEY (auth_user, auth_promyung)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ADMINISTRATOR: every right on every program of the menu.
INSERT IGNORE INTO authnew (auth_user, auth_promyung, auth_auth, auth_select, auth_delete, auth_insert, auth_update, auth_print)
SELECT DISTINCT 'ADMINISTRATOR', pro_myung, '1', '1', '1', '1', '1', '1'
FROM pronew WHERE pro_index = '2';

-- 의사: frmMain.MenuPathAndNotices.vb mainSaupSeek, frmMain.Load.vb clickStoreVisible, UserMS_음성호출 (DoctorData).
CREATE TABLE IF NOT EXISTS doctor (
    doctor_code   VARCHAR(10)  NOT NULL,
    doctor_myung  VARCHAR(50)  NOT NULL DEFAULT '',
    doctor_saup   VARCHAR(2)   NOT NULL DEFAULT '1',
    doctor_ymd    VARCHAR(8)   NOT NULL DEFAULT '',
    doctor_jungji VARCHAR(8)   NOT NULL DEFAULT '',
    doctor_etc3   VARCHAR(10)  NOT NULL DEFAULT '',
    PRIMARY KEY (doctor_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

INSERT IGNORE INTO doctor (doctor_code, doctor_myung, doctor_saup, doctor_ymd, doctor_jungji, doctor_etc3)
VALUES ('01', '원장', '1', '20000101', '', '');

-- 컴퓨터: frmShowComVersion (JOIN proupdateclient), UserMS_음성호출 VCcomSet.
CREATE TABLE IF NOT EXISTS computer (
    computer_name  VARCHAR(100) NOT NULL,
    computer_uname VARCHAR(50)  NOT NULL DEFAULT '',
    computer_ip    VARCHAR(50)  NOT NULL DEFAULT '',
    PRIMARY KEY (computer_name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 프로그램 공지사항: frmMain.MenuPathAndNotices.vb NoticeLoad; the columns of modMain.ntCreate and its ALTER.
CREATE TABLE IF NOT EXISTS nt (
    nt_ymd      VARCHAR(8)   NOT NULL,
    nt_time     VARCHAR(8)   NOT NULL,
    nt_title    VARCHAR(255) DEFAULT ' ',
    nt_neyong   TEXT,
    nt_gubun    CHAR(1)      DEFAULT ' ',
    nt_exe      VARCHAR(60)  DEFAULT ' ',
    nt_notice   TEXT,
    nt_index    VARCHAR(1)   DEFAULT '0',
    nt_filename VARCHAR(255) DEFAULT ' ',
    nt_fileetc  VARCHAR(255) DEFAULT ' ',
    nt_etc1     VARCHAR(60)  DEFAULT ' ',
    nt_etc2     VARCHAR(60)  DEFAULT ' ',
    nt_etc3     VARCHAR(60)  DEFAULT ' ',
    PRIMARY KEY (nt_ymd, nt_time),
    KEY ntIndex1 (nt_index, nt_ymd, nt_time)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 병원 공지사항: frmMain.MenuPathAndNotices.vb noticeHospLoad, frmNoticeAdd, modMain noticeReadFromAuto/nhAutoSeek.
CREATE TABLE IF NOT EXISTS noticehosp (
    nh_auto        INT          NOT NULL AUTO_INCREMENT,
    nh_ymd         VARCHAR(8)   NOT NULL DEFAULT '',
    nh_date        VARCHAR(14)  NOT NULL DEFAULT '',
    nh_title       VARCHAR(255) NOT NULL DEFAULT '',
    nh_notice      TEXT,
    nh_noticertf   LONGTEXT,
    nh_noticeimage LONGBLOB,
    nh_file1       VARCHAR(255) NOT NULL DEFAULT '',
    nh_file2       VARCHAR(255) NOT NULL DEFAULT '',
    nh_file3       VARCHAR(255) NOT NULL DEFAULT '',
    nh_etc1        VARCHAR(60)  NOT NULL DEFAULT '',
    nh_etc2        VARCHAR(60)  NOT NULL DEFAULT '',
    nh_etc3        VARCHAR(60)  NOT NULL DEFAULT '',
    nh_extension1  VARCHAR(20)  NOT NULL DEFAULT '',
    nh_extension2  VARCHAR(20)  NOT NULL DEFAULT '',
    nh_extension3  VARCHAR(20)  NOT NULL DEFAULT '',
    nh_blob1       LONGBLOB,
    nh_blob2       LONGBLOB,
    nh_blob3       LONGBLOB,
    PRIMARY KEY (nh_auto),
    KEY noticehosp_ymd (nh_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 코드: UserMS병동 GetDictHcodes.
CREATE TABLE IF NOT EXISTS kt (
    kt_code  VARCHAR(10)  NOT NULL,
    kt_myung VARCHAR(100) NOT NULL DEFAULT '',
    PRIMARY KEY (kt_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 쪽지: frmMain.NoticesMessagesAndSettings.vb TagMessage (me_susin = receiver, me_gubun '1' = received, me_chk '0' = unread).
CREATE TABLE IF NOT EXISTS me (
    me_auto   INT          NOT NULL AUTO_INCREMENT,
    me_ymd    VARCHAR(8)   NOT NULL DEFAULT '',
    me_time   VARCHAR(6)   NOT NULL DEFAULT '',
    me_balsin VARCHAR(30)  NOT NULL DEFAULT '',
    me_susin  VARCHAR(30)  NOT NULL DEFAULT '',
    me_gubun  CHAR(1)      NOT NULL DEFAULT '1',
    me_neyong TEXT,
    me_chk    CHAR(1)      NOT NULL DEFAULT '0',
    PRIMARY KEY (me_auto),
    KEY me_susin (me_susin, me_gubun, me_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 판독요청: frmMain.NoticesMessagesAndSettings.vb ReadingRequest.
CREATE TABLE IF NOT EXISTS reading (
    re_auto           INT        NOT NULL AUTO_INCREMENT,
    re_request_inymd  VARCHAR(8) NOT NULL DEFAULT '',
    re_permit         CHAR(1)    NOT NULL DEFAULT '0',
    re_dc             CHAR(1)    NOT NULL DEFAULT '0',
    PRIMARY KEY (re_auto),
    KEY reading_inymd (re_request_inymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 일회성 변환 기록: frmMain.NoticesMessagesAndSettings.vb TableCheckLogExists/TableCheckLogInsert (REPLACE INTO by version).
CREATE TABLE IF NOT EXISTS tablechecklog (
    kcl_version  VARCHAR(50)  NOT NULL,
    kcl_computer VARCHAR(100) NOT NULL DEFAULT '',
    kcl_user     VARCHAR(30)  NOT NULL DEFAULT '',
    kcl_etc1     VARCHAR(10)  NOT NULL DEFAULT '',
    kcl_date     TIMESTAMP    NOT NULL DEFAULT CURRENT_TIMESTAMP,
    PRIMARY KEY (kcl_version)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 활력징후: frmMain.ChecksAndMenu.vb VitalConv.
CREATE TABLE IF NOT EXISTS vs (
    vs_auto  INT         NOT NULL AUTO_INCREMENT,
    vs_chart VARCHAR(20) NOT NULL DEFAULT '',
    vs_ymd   VARCHAR(8)  NOT NULL DEFAULT '',
    vs_time  VARCHAR(8)  NOT NULL DEFAULT '',
    PRIMARY KEY (vs_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 요양병원 환자분류: frmMain.ChecksAndMenu.vb LtcDrgList_ADL_Setting.
CREATE TABLE IF NOT EXISTS ltcdrglist (
    ldl_auto  INT         NOT NULL AUTO_INCREMENT,
    ldl_chart VARCHAR(20) NOT NULL DEFAULT '',
    ldl_ymd   VARCHAR(8)  NOT NULL DEFAULT '',
    ldl_d5    INT         NOT NULL DEFAULT 0,
    ldl_d6    INT         NOT NULL DEFAULT 0,
    ldl_d8    INT         NOT NULL DEFAULT 0,
    ldl_d10   INT         NOT NULL DEFAULT 0,
    ldl_etc11 VARCHAR(10) DEFAULT '',
    PRIMARY KEY (ldl_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 버전: modMain ClientUpdateCheck (versionlist / versionlist_test), frmShowComVersion (proupdateclient).
-- BaseTableCreate creates them too; the same plain form here, no pending version.
CREATE TABLE IF NOT EXISTS versionlist (
    vl_version VARCHAR(20)  NOT NULL,
    vl_ymd     VARCHAR(8)   NOT NULL DEFAULT '',
    vl_remark  TEXT,
    PRIMARY KEY (vl_version)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS versionlist_test LIKE versionlist;

CREATE TABLE IF NOT EXISTS proupdateclient (
    puc_computername VARCHAR(100) NOT NULL,
    puc_version      VARCHAR(20)  NOT NULL,
    puc_date         TIMESTAMP    NOT NULL DEFAULT CURRENT_TIMESTAMP,
    PRIMARY KEY (puc_computername, puc_version)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- 중앙서버 "cpm" stand-in (CsMariaServer("cpm"), frmMain.NoticesMessagesAndSettings.vb Server2Con: SuClient.ini [CPM]).
-- cs: one row per customer; cs_gubun '001' = hospital, cs_code = 요양기관번호,
-- cs_asymd = end date (yyyyMMdd) of the A/S contract, '' = none; cs_etc35 = 'Y' when start was refused;
-- cs_testupdate '1' = test updates. It holds no row: no hospital has an A/S contract.
CREATE DATABASE IF NOT EXISTS cpm CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

CREATE TABLE IF NOT EXISTS cpm.cs (
    cs_gubun      VARCHAR(3)   NOT NULL,
    cs_code       VARCHAR(20)  NOT NULL,
    cs_myung      VARCHAR(100) NOT NULL DEFAULT '',
    cs_asymd      VARCHAR(8)   NOT NULL DEFAULT '',
    cs_testupdate CHAR(1)      NOT NULL DEFAULT '0',
    cs_etc35      CHAR(1)      NOT NULL DEFAULT '',
    PRIMARY KEY (cs_gubun, cs_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- suclient: SuClient.ini text per hospital and computer, HEX(AES_ENCRYPT(text)). No rows.
CREATE TABLE IF NOT EXISTS cpm.suclient (
    su_yoyangkiho VARCHAR(20)  NOT NULL,
    su_computer   VARCHAR(100) NOT NULL,
    su_text       LONGTEXT,
    PRIMARY KEY (su_yoyangkiho, su_computer)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
