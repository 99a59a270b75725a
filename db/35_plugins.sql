-- The MediHome message gateway stand-in (stubs/Messaging) records each message here.
CREATE TABLE IF NOT EXISTS cs2002.mhmessage (
  mm_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  mm_time VARCHAR(14) NOT NULL DEFAULT '',
  mm_kind VARCHAR(40) NOT NULL DEFAULT '',
  mm_yoyangno VARCHAR(20) NOT NULL DEFAULT '',
  mm_chart VARCHAR(20) NOT NULL DEFAULT '',
  mm_hp VARCHAR(200) NOT NULL DEFAULT '',
  mm_text TEXT
) DEFAULT CHARSET=utf8mb4;
