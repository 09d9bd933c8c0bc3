-- The Insurance desk's tables and their plainest seed. Loaded by the start into an empty database.

CREATE TABLE hospital_settings (
    hospital_id serial PRIMARY KEY,
    hospital_name varchar(100) NOT NULL,
    address1 varchar(100), address2 varchar(100), address3 varchar(100), address4 varchar(100),
    central_hospital boolean NOT NULL DEFAULT false,
    login_validity_interval integer NOT NULL DEFAULT 20   -- minutes between the Alerts control's pings
);

CREATE TABLE multi_hospital (
    mh_code varchar(10) PRIMARY KEY,
    mhc_desc varchar(100) NOT NULL,
    mhc_add1 varchar(100), mhc_add2 varchar(100), mhc_add3 varchar(100), mhc_add4 varchar(100)
);

CREATE TABLE users (
    user_code varchar(20) PRIMARY KEY,
    user_name varchar(50) NOT NULL,
    user_real_name varchar(100) NOT NULL DEFAULT '',
    designation varchar(100) NOT NULL DEFAULT '',
    do_code varchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE user_hospital (
    user_code varchar(20) REFERENCES users,
    mh_code varchar(10) REFERENCES multi_hospital,
    PRIMARY KEY (user_code, mh_code)
);

CREATE TABLE modules (
    modl_code varchar(5) PRIMARY KEY,
    modl_name varchar(100)
);

CREATE TABLE menu_group (
    group_id integer PRIMARY KEY CHECK (group_id > 0),
    group_name varchar(100) NOT NULL
);

-- menu_kind: E entry screen, R report; menu_type: MM side menu, TM top menu.
CREATE TABLE menu (
    menu_id integer PRIMARY KEY,
    group_id integer REFERENCES menu_group,
    modl_code varchar(5) NOT NULL REFERENCES modules,
    menu_name varchar(100) NOT NULL,
    menu_url varchar(200) NOT NULL,
    report_code integer,
    menu_kind char(1) NOT NULL,
    menu_type char(2) NOT NULL,
    wmc_toolbutton char(1) NOT NULL DEFAULT 'N',
    cmenu_uniqueid varchar(30)
);

CREATE TABLE user_menu_rights (
    user_code varchar(20) REFERENCES users,
    mh_code varchar(10) REFERENCES multi_hospital,
    menu_id integer REFERENCES menu,
    PRIMARY KEY (user_code, mh_code, menu_id)
);

INSERT INTO hospital_settings (hospital_name, address1, address2, address3, address4, central_hospital, login_validity_interval)
VALUES ('City Care Hospital', '12 Main Street', '', 'North District', 'Springfield', false, 20);

INSERT INTO multi_hospital VALUES
    ('MH01', 'City Care Main Campus', '12 Main Street', 'North District', 'Springfield', NULL),
    ('MH02', 'City Care West Clinic', '80 West Road', NULL, 'Springfield', NULL);

INSERT INTO users VALUES
    ('U1', 'jsmith', 'John Smith', 'insurance officer', 'D100'),
    ('U2', 'mjones', 'Mary Jones', 'insurance supervisor', 'D200'),
    ('U3', 'guest', '', 'trainee', '');

INSERT INTO user_hospital VALUES ('U1', 'MH01'), ('U2', 'MH01'), ('U2', 'MH02'), ('U3', 'MH01');

INSERT INTO modules VALUES ('IN', 'Insurance Desk');

INSERT INTO menu_group VALUES (1, 'Requests'), (2, 'Claims'), (3, 'Reports');

-- Every screen of the module leads to Insurance/Home.aspx, the only one here.
INSERT INTO menu VALUES
    (1, 1, 'IN', 'Pre-Approval Requests', 'Home.aspx', NULL, 'E', 'MM', 'Y', NULL),
    (2, 1, 'IN', 'Procedure Requests', 'Home.aspx?view=procedure', NULL, 'E', 'MM', 'N', NULL),
    (3, 2, 'IN', 'Claim Submissions', 'Home.aspx?view=claims', NULL, 'E', 'MM', 'N', NULL),
    (4, 2, 'IN', 'Payer Portal', 'Home.aspx?source=exturl', NULL, 'E', 'MM', 'N', NULL),
    (5, 3, 'IN', 'Claims Report', 'Home.aspx?view=report', 101, 'R', 'MM', 'N', NULL),
    (11, NULL, 'IN', 'Dashboard', 'Home.aspx', NULL, 'E', 'TM', 'N', 'DASHBOARD'),
    (12, NULL, 'IN', 'Pre-Approval', 'Home.aspx?view=preapproval', NULL, 'E', 'TM', 'N', 'PREAPPROVAL'),
    (13, NULL, 'IN', 'Procedure Requests', 'Home.aspx?view=procedure', NULL, 'E', 'TM', 'N', 'PROCEDURE_REQ'),
    (14, NULL, 'IN', 'Batch Creation', 'Home.aspx?view=batch', NULL, 'E', 'TM', 'N', 'BATCHCREATION'),
    (15, NULL, 'IN', 'Batch Processing', 'Home.aspx?view=processing', NULL, 'E', 'TM', 'N', 'BATCHPROCESSING'),
    (16, NULL, 'IN', 'First Review', 'Home.aspx?view=review1', NULL, 'E', 'TM', 'N', 'FIRSTREVIEW'),
    (17, NULL, 'IN', 'Second Review', 'Home.aspx?view=review2', NULL, 'E', 'TM', 'N', 'SECONDREVIEW'),
    (18, NULL, 'IN', 'Auditing', 'Home.aspx?view=audit', NULL, 'E', 'TM', 'N', 'AUDITING'),
    (19, NULL, 'IN', 'Reimbursement', 'Home.aspx?view=reimbursement', NULL, 'E', 'TM', 'N', 'REIMBURSMENT');

-- U1 and U2 may use every menu in each of their hospitals; U3 has no menu rights.
INSERT INTO user_menu_rights
SELECT u.user_code, u.mh_code, m.menu_id FROM user_hospital u CROSS JOIN menu m WHERE u.user_code IN ('U1', 'U2');
