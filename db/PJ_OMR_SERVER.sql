-- Central database PJ_OMR_SERVER (PostgreSQL schema pj_omr_server): companies and their users,
-- service fees, payment requests, deposit accounts and the login log, with the procedures the
-- program calls (frmLogin, frmUserRegister, frmUsageFee, frmTalnemexAccount, ProgramMethod).
-- Re-runnable. Output columns are quoted in the code's own spelling where a parameter has the same name.
CREATE SCHEMA IF NOT EXISTS pj_omr_server;
SET search_path TO pj_omr_server;

-- Companies (academies) and their users, one login per company.
CREATE TABLE IF NOT EXISTS tb_company (
    idx              serial PRIMARY KEY,
    admincode        text NOT NULL UNIQUE,
    userid           text NOT NULL UNIQUE,
    userpwd_md5      text NOT NULL,
    userpwd_sha256   text NOT NULL,
    pwdhint          text NOT NULL DEFAULT '',
    username         text NOT NULL DEFAULT '',
    usertel          text NOT NULL DEFAULT '',
    usermobile       text NOT NULL DEFAULT '',
    useremail        text NOT NULL DEFAULT '',
    companytitle     text NOT NULL DEFAULT '',
    corporationtf    boolean NOT NULL DEFAULT false,
    companyname      text NOT NULL DEFAULT '',
    companynumber    text NOT NULL DEFAULT '',
    companycondition text NOT NULL DEFAULT '',
    companyitem      text NOT NULL DEFAULT '',
    companyaddress1  text NOT NULL DEFAULT '',
    companyaddress2  text NOT NULL DEFAULT '',
    mobiletf         boolean NOT NULL DEFAULT false,
    enddate          timestamp NOT NULL DEFAULT current_date,
    regdate          timestamp NOT NULL DEFAULT now()
);

-- Usage passes on sale.
CREATE TABLE IF NOT EXISTS tb_service_fee (
    idx         integer PRIMARY KEY,
    servicename text NOT NULL,
    serviceday  integer NOT NULL,
    servicefee  integer NOT NULL
);
INSERT INTO tb_service_fee (idx, servicename, serviceday, servicefee) VALUES
    (1, 'OMR프로 1개월 이용권', 30, 33000),
    (2, 'OMR프로 3개월 이용권', 90, 90000),
    (3, 'OMR프로 6개월 이용권', 180, 165000),
    (4, 'OMR프로 12개월 이용권', 365, 297000)
ON CONFLICT (idx) DO NOTHING;

-- Payment requests. Nothing here ever confirms one (billing stand-in: unpaid).
CREATE TABLE IF NOT EXISTS tb_usage_fee (
    idx          serial PRIMARY KEY,
    admincode    text NOT NULL,
    companytitle text NOT NULL DEFAULT '',
    payname      text NOT NULL DEFAULT '',
    paydiv       text NOT NULL DEFAULT '',
    payamount    integer NOT NULL DEFAULT 0,
    paybank      text NOT NULL DEFAULT '',
    confirmtf    boolean NOT NULL DEFAULT false,
    regdate      timestamp NOT NULL DEFAULT now()
);

-- Deposit accounts for bank-deposit payment.
CREATE TABLE IF NOT EXISTS tb_account (
    idx           integer PRIMARY KEY,
    bankname      text NOT NULL,
    accountnumber text NOT NULL,
    bankowner     text NOT NULL,
    homepage      text NOT NULL,
    imageindex    integer NOT NULL DEFAULT 0
);
INSERT INTO tb_account (idx, bankname, accountnumber, bankowner, homepage, imageindex) VALUES
    (1, '국민은행', '000000-00-000001', 'OMR프로', 'https://www.kbstar.com', 0),
    (2, '신한은행', '100-000-000002', 'OMR프로', 'https://www.shinhan.com', 1),
    (3, '우리은행', '1000-000-000003', 'OMR프로', 'https://www.wooribank.com', 2),
    (4, '농협', '301-0000-0000-04', 'OMR프로', 'https://banking.nonghyup.com', 3)
ON CONFLICT (idx) DO NOTHING;

-- Login log.
CREATE TABLE IF NOT EXISTS tb_systemlog (
    idx          serial PRIMARY KEY,
    admincode    text NOT NULL DEFAULT '',
    loginuserid  text NOT NULL DEFAULT '',
    loginprogram text NOT NULL DEFAULT '',
    loginversion text NOT NULL DEFAULT '',
    computerip   text NOT NULL DEFAULT '',
    computername text NOT NULL DEFAULT '',
    regdate      timestamp NOT NULL DEFAULT now()
);

-- frmLogin.UserLogin: the company row for this ID and both password hashes; no row = bad login.
-- Expired rows come back too: the expiry rule is the program's.
CREATE OR REPLACE FUNCTION sp_company_login(userid text, userpwd_md5 text, userpwd_sha256 text)
RETURNS TABLE ("AdminCode" text, "UserID" text, "UserMobile" text, "MobileTF" boolean,
               "CompanyTitle" text, "EndDate" timestamp)
LANGUAGE sql AS $$
    SELECT c.admincode, c.userid, c.usermobile, c.mobiletf, c.companytitle, c.enddate
    FROM tb_company c
    WHERE c.userid = $1 AND c.userpwd_md5 = $2 AND c.userpwd_sha256 = $3
$$;

-- ProgramMethod.WritingSystemLog.
CREATE OR REPLACE FUNCTION sp_systemlog_insert(admincode text, loginuserid text, loginprogram text,
                                               loginversion text, computerip text, computername text)
RETURNS void LANGUAGE sql AS $$
    INSERT INTO tb_systemlog (admincode, loginuserid, loginprogram, loginversion, computerip, computername)
    VALUES (coalesce($1, ''), coalesce($2, ''), coalesce($3, ''), coalesce($4, ''), coalesce($5, ''), coalesce($6, ''))
$$;

-- frmUserRegister: 1 = the ID is taken, 0 = free.
CREATE OR REPLACE FUNCTION sp_company_duplicheck(userid text)
RETURNS integer LANGUAGE sql AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM tb_company c WHERE c.userid = $1) THEN 1 ELSE 0 END
$$;

-- frmUserRegister.CreateDataBase (spelt so). The end date is the day of sign-up: a pass must be bought.
CREATE OR REPLACE FUNCTION sp_compnay_create(admincode text, userid text, userpwd_md5 text, userpwd_sha256 text,
                                             pwdhint text, username text, usertel text, usermobile text,
                                             useremail text, companytitle text, corporationtf boolean,
                                             companyname text, companynumber text, companycondition text,
                                             companyitem text, companyaddress1 text, companyaddress2 text)
RETURNS void LANGUAGE sql AS $$
    INSERT INTO tb_company (admincode, userid, userpwd_md5, userpwd_sha256, pwdhint, username, usertel,
                            usermobile, useremail, companytitle, corporationtf, companyname, companynumber,
                            companycondition, companyitem, companyaddress1, companyaddress2, enddate)
    VALUES ($1, $2, $3, $4, coalesce($5, ''), coalesce($6, ''), coalesce($7, ''), coalesce($8, ''),
            coalesce($9, ''), coalesce($10, ''), coalesce($11, false), coalesce($12, ''), coalesce($13, ''),
            coalesce($14, ''), coalesce($15, ''), coalesce($16, ''), coalesce($17, ''), current_date)
$$;

-- frmUsageFee.ProductList: the passes on sale (the same for every academy and mobile flag).
CREATE OR REPLACE FUNCTION sp_service_fee_select(admincode text DEFAULT '', mobiletf boolean DEFAULT false)
RETURNS TABLE ("Idx" integer, "ServiceName" text, "ServiceDay" integer, "ServiceFee" integer)
LANGUAGE sql AS $$
    SELECT f.idx, f.servicename, f.serviceday, f.servicefee FROM tb_service_fee f ORDER BY f.serviceday
$$;

-- frmUsageFee.btnOK: stores an unconfirmed payment request and returns its new Idx.
CREATE OR REPLACE FUNCTION sp_usage_fee_insert(admincode text, companytitle text, payname text, paydiv text,
                                               payamount integer, paybank text)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO tb_usage_fee (admincode, companytitle, payname, paydiv, payamount, paybank)
    VALUES ($1, coalesce($2, ''), coalesce($3, ''), coalesce($4, ''), coalesce($5, 0), coalesce($6, ''))
    RETURNING idx
$$;

-- frmTalnemexAccount: the deposit accounts.
CREATE OR REPLACE FUNCTION sp_account_select()
RETURNS TABLE ("BankName" text, "ImageIndex" integer, "AccountNumber" text, "BankOwner" text, "Homepage" text)
LANGUAGE sql AS $$
    SELECT a.bankname, a.imageindex, a.accountnumber, a.bankowner, a.homepage FROM tb_account a ORDER BY a.idx
$$;
