-- The tables that the surgery-consent page reads and writes (PostgreSQL). Loading it again keeps the data.
CREATE TABLE IF NOT EXISTS doctors (
    do_code varchar(20) PRIMARY KEY,
    do_name varchar(100) NOT NULL,
    dp_code varchar(20) NOT NULL
);

CREATE TABLE IF NOT EXISTS consents (
    consentcode serial PRIMARY KEY,
    pt_no varchar(20) NOT NULL,
    visitno varchar(20),
    docode varchar(20),
    surgeon_code varchar(20),
    opip char(1),
    treatment varchar(2000),
    dp_code varchar(20),
    selection_type varchar(1),
    anaesconsentyesno varchar(1),
    surgery_date timestamp
);

CREATE TABLE IF NOT EXISTS consent_procedures (
    id serial PRIMARY KEY,
    consentcode integer NOT NULL REFERENCES consents,
    surgcode varchar(20) NOT NULL,
    description varchar(500)
);

-- The theatre's surgery requests: an out-patient's by pt_no and visitno, an in-patient's by ipno.
CREATE TABLE IF NOT EXISTS surgery_requests (
    reqno serial PRIMARY KEY,
    pt_no varchar(20) NOT NULL,
    visitno varchar(20),
    ipno varchar(20),
    surgeryname varchar(500),
    surgerycode varchar(20),
    surgerytype varchar(50),
    surgerytypecode varchar(20),
    doctorcode varchar(20),
    doctorname varchar(100),
    priority varchar(50),
    anstype varchar(50),
    surgerydate timestamp NOT NULL,
    anstypecode varchar(20),
    remarks varchar(500),
    saved varchar(1),
    removed varchar(1),
    rq_status varchar(20),
    requeststatus varchar(50),
    woundlevel varchar(50),
    paymenttype varchar(50),
    surgeryduration varchar(20),
    surgerycptcode varchar(20),
    assessmentstatus varchar(50),
    src_assesstatus varchar(20),
    surgeryaliasname varchar(500),
    reschedule varchar(1),
    medical varchar(1),
    surgical varchar(1),
    obs varchar(1),
    admsnothers varchar(1),
    admsnothersdetails varchar(500),
    src_accomodationtype varchar(20),
    site varchar(100),
    side varchar(20),
    surgicalassistant varchar(100),
    isolationroom varchar(1),
    preanaesthesiaapp varchar(1),
    bloodrequired varchar(1),
    noofunits varchar(10),
    type varchar(20),
    bloodinvestigation varchar(500),
    significantmedical varchar(500),
    ss_code varchar(20),
    cnt integer,
    bookcnt integer,
    surgeryfreetext varchar(500),
    preoperativeinstruct varchar(500),
    prn_stopmedicinedays varchar(20),
    prc_anticoagmedication varchar(500),
    prc_medicines varchar(500),
    tbd_date timestamp
);
