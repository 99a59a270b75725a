-- Code rows that the screens' combos and lookups read (schema helper). Load as root after 10_tables.sql.
USE cs2002;

-- kt: group (first two characters) + code. 23 discount reasons (kt_kita = rate appended to the value),
-- 24 unpaid reasons, 5090 care receipt title, 16xx departments (trust diagnosis 과목),
-- xx00 < 1600 fee item heads with their sub-codes (trust code registration). An xx00 row is the group head.
REPLACE INTO kt (kt_code, kt_myung, kt_kita) VALUES
 ('2300', '할인사유', ''), ('2301', '직원할인', '50'), ('2302', '직원가족할인', '30'), ('2303', '경로할인', '10'), ('2304', '기타할인', ''),
 ('2400', '미수사유', ''), ('2401', '보호자부재', ''), ('2402', '분할납부', ''), ('2403', '기타미수', ''),
 ('5090', '간병비', ''),
 ('1600', '진료과목', ''), ('1601', '내과', ''), ('1602', '신경과', ''), ('1603', '정신건강의학과', ''), ('1604', '외과', ''),
 ('1605', '정형외과', ''), ('1606', '신경외과', ''), ('1609', '마취통증의학과', ''), ('1623', '가정의학과', ''),
 ('0100', '진찰료', ''), ('0101', '초진', ''), ('0102', '재진', ''),
 ('0200', '입원료', ''), ('0201', '입원료', ''),
 ('0300', '투약료', ''), ('0301', '내복약', ''), ('0302', '외용약', ''),
 ('0400', '주사료', ''), ('0401', '주사료', ''),
 ('0500', '마취료', ''), ('0600', '이학요법료', ''), ('0700', '정신요법료', ''),
 ('0800', '처치및수술료', ''), ('0801', '처치', ''), ('0802', '수술', ''),
 ('0900', '검사료', ''), ('0901', '검체검사', ''), ('1000', '영상진단료', ''), ('1001', '일반촬영', '');

-- br: 50 + bank code (bank combo: name, account holder, account number); 06 + special code (특정기호, br_etc3 <> '1').
REPLACE INTO br (br_code, br_myung, br_username, br_toyak, br_etc3) VALUES
 ('5001', '국민은행', '프리브병원', '000-00-0000-001', ''), ('5002', '농협', '프리브병원', '000-0000-0000-02', ''),
 ('0600', '특정기호', '', '', ''), ('06V193', '암환자 산정특례', '', '', ''), ('06V027', '뇌혈관질환 산정특례', '', '', '');

-- dp: outside institutions for trust treatment (dp_gubun 04); dp_chamgo holds a 2-digit surcharge % per insurance type.
REPLACE INTO dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho, dp_chamgo) VALUES
 ('04', '00', '위탁기관', '', ''), ('04', '00001', '위탁치과의원', '00000001', '0000000000');

-- doctor: room/doctor code -> business unit and department, active from doctor_ymd while doctor_jungji is ''.
REPLACE INTO doctor (doctor_code, doctor_ymd, doctor_myung, doctor_saup, doctor_kwamok, doctor_jungji) VALUES
 ('01', '20200101', '내과1', '01', '01', ''), ('02', '20200101', '가정의학과', '01', '23', '');

-- The yearly copay ceiling (본인부담상한액) that frmYongsu.LimitKumakSeek reads by code.
REPLACE INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga) VALUES ('ZZZ91193', '20240101', '본인부담상한액', 870000);
