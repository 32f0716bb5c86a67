-- The one database of every table. Dates that the forms store as "yyyy/MM/dd" and slice back
-- as text are text columns.
CREATE DATABASE IF NOT EXISTS hazopdb;
USE hazopdb;

-- User accounts: an administrator adds a row per user (the program has no screen for it).
CREATE TABLE IF NOT EXISTS tbl_hazop_user_login (
  email_address VARCHAR(255) NOT NULL,
  session_code VARCHAR(255) NOT NULL,
  verification_code VARCHAR(20) NOT NULL DEFAULT '0',
  login_status INT NOT NULL DEFAULT 0,
  allowed_status INT NOT NULL DEFAULT 1,
  duration_sw_allowed INT NOT NULL DEFAULT 0,
  expiry_date VARCHAR(10),
  host_name VARCHAR(255),
  user_ip_address VARCHAR(64),
  PRIMARY KEY (email_address, session_code)
);

-- One row per login; frm_login sums time_sw_used, the ninth column of SELECT *.
CREATE TABLE IF NOT EXISTS tbl_hazop_user_login_logout_data (
  email_address VARCHAR(255),
  login_date VARCHAR(64),
  login_time VARCHAR(16),
  logout_date VARCHAR(64),
  logout_time VARCHAR(16),
  host_name VARCHAR(255),
  user_ip_address VARCHAR(64),
  login_status INT,
  time_sw_used INT NOT NULL DEFAULT 0,
  session_code VARCHAR(255),
  login_date_time_crash DATETIME
);

-- The tree: a row per project, per node and per HazopID.
CREATE TABLE IF NOT EXISTS table1 (
  user_email_address VARCHAR(255),
  Project_Name VARCHAR(255),
  Node_Name VARCHAR(255),
  Hazop_ID_Name VARCHAR(255),
  Project_Node_Name VARCHAR(765),
  Project_Node_HazopID_Name VARCHAR(1020)
);

-- Projects
CREATE TABLE IF NOT EXISTS table2 (
  Project_Name VARCHAR(255),
  Project_Description TEXT,
  Project_Plant_Name TEXT,
  Project_Plant_Location TEXT,
  Project_Team_members TEXT,
  Project_Start_date VARCHAR(10),
  Project_Completion_date VARCHAR(10),
  Project_client_name TEXT,
  Project_Client_location TEXT,
  Project_remarks_1 TEXT,
  Project_remarks_2 TEXT,
  user_email_address VARCHAR(255)
);

-- Nodes
CREATE TABLE IF NOT EXISTS table3 (
  Node_Name VARCHAR(255),
  Node_Description TEXT,
  Node_Design_Intent TEXT,
  Node_Team_Members TEXT,
  Node_Start_date VARCHAR(10),
  Node_Completion_date VARCHAR(10),
  Node_Project_Name VARCHAR(255),
  Node_dwg_and_doc TEXT,
  Node_remarks_1 TEXT,
  Node_remarks_2 TEXT,
  user_email_address VARCHAR(255)
);

-- HazopIDs; count_analytics counts each row for the charts.
CREATE TABLE IF NOT EXISTS table4 (
  Hazop_ID_name VARCHAR(255),
  Classification_hazop VARCHAR(255),
  Description_hazop TEXT,
  Drawing_hazop TEXT,
  Team_members_hazop TEXT,
  review_date_hazop VARCHAR(10),
  guide_word_hazop VARCHAR(255),
  parameter_hazop VARCHAR(255),
  deviation_hazop TEXT,
  cause_hazop TEXT,
  consequence_hazop TEXT,
  present_control_hazop TEXT,
  comment_hazop TEXT,
  risk_hazop TEXT,
  sil_hazop TEXT,
  lop_hazop TEXT,
  Hazop_Project_Name VARCHAR(255),
  Hazop_Node_Name VARCHAR(255),
  Hazop_remarks_1 TEXT,
  Hazop_remarks_2 TEXT,
  Hazop_risk_freq_personnel VARCHAR(255),
  Hazop_risk_severity_personnel VARCHAR(255),
  Hazop_risk_ranking_personnel VARCHAR(255),
  Hazop_risk_freq_assets VARCHAR(255),
  Hazop_risk_severity_assets VARCHAR(255),
  Hazop_risk_ranking_assets VARCHAR(255),
  Hazop_risk_freq_env VARCHAR(255),
  Hazop_risk_severity_env VARCHAR(255),
  Hazop_risk_ranking_env VARCHAR(255),
  Hazop_item_identification TEXT,
  user_email_address VARCHAR(255),
  guideword_parameter VARCHAR(511),
  count_analytics INT DEFAULT 1
);

-- Actions of a HazopID; count_analytics counts each row for the charts.
CREATE TABLE IF NOT EXISTS table5 (
  Action_Project_Name VARCHAR(255),
  Action_Node_Name VARCHAR(255),
  Action_HazopID_Name VARCHAR(255),
  user_email_address VARCHAR(255),
  action_assigned_discipline VARCHAR(255),
  action_priority VARCHAR(255),
  Status_Action VARCHAR(255),
  count_analytics INT DEFAULT 1
);

CREATE USER IF NOT EXISTS 'hazop'@'localhost' IDENTIFIED BY 'hazop';
GRANT ALL PRIVILEGES ON hazopdb.* TO 'hazop'@'localhost';
