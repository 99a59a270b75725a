-- The databases the code names: WSREC.DBDir, the log and consult databases, the treatment databases
-- per business unit (WSREC.JinryoDir / MisDir & saup "1"), and pvtemplate, which holds the templates that
-- modCommon.TableCreate copies for year and month tables.
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS cs2002log CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS consultdb CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS jinryo01 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS hjinryo01 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS pvtemplate CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'privevik'@'localhost' IDENTIFIED BY 'privevik';
CREATE USER IF NOT EXISTS 'privevik'@'127.0.0.1' IDENTIFIED BY 'privevik';
GRANT ALL ON *.* TO 'privevik'@'localhost';
GRANT ALL ON *.* TO 'privevik'@'127.0.0.1';
