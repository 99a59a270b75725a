-- Trust treatment (위탁진료): the nursing records frmWardNs lists in frmTrustTreatment's 간호기록 tab
-- (one row a record: the admission chart + ibymd, the day, hhmm, the text, the nurse).
USE cs2002;
CREATE TABLE IF NOT EXISTS wardns (
  wn_auto INT AUTO_INCREMENT, wn_chart VARCHAR(100) DEFAULT '', wn_ibymd VARCHAR(100) DEFAULT '',
  wn_ymd VARCHAR(100) DEFAULT '', wn_time VARCHAR(100) DEFAULT '', wn_record TEXT DEFAULT '',
  wn_nurse VARCHAR(100) DEFAULT '', wn_dc VARCHAR(100) DEFAULT '', PRIMARY KEY (wn_auto),
  KEY (wn_chart, wn_ibymd, wn_ymd)
);
