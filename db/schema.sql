-- Store of the intake/output chart page.
CREATE TABLE nurse_station (
    outlet_code        varchar(20) PRIMARY KEY,
    station_name       varchar(100) NOT NULL,
    show_bladder_irrgn boolean NOT NULL DEFAULT false
);

CREATE TABLE inpatient (
    ip_no        varchar(20) PRIMARY KEY,
    pt_no        varchar(20) NOT NULL,
    patient_name varchar(100) NOT NULL,
    gender       varchar(10),
    birth_date   date,
    admit_date   timestamp NOT NULL,
    doctor_name  varchar(100),
    outlet_code  varchar(20) REFERENCES nurse_station,
    room_desc    varchar(50),
    bed_code     varchar(20),
    bed_no       varchar(20)
);

-- Item masters; category is FIRSTIN, SECONDIN, THIRDIN, FOURTHOUT or FIRSTOUT.
CREATE TABLE io_item (
    item_code serial PRIMARY KEY,
    category  varchar(10) NOT NULL,
    item      varchar(100) NOT NULL
);

CREATE TABLE infusion (
    itn_slno   serial PRIMARY KEY,
    ip_no      varchar(20) NOT NULL REFERENCES inpatient,
    item       varchar(100),
    start_time timestamp NOT NULL,
    qty        double precision NOT NULL
);

-- One chart a patient and chart day (06:00 to 06:00).
CREATE TABLE io_chart (
    slno           serial PRIMARY KEY,
    ip_no          varchar(20) NOT NULL REFERENCES inpatient,
    in_date        date NOT NULL,
    weight         double precision,
    ora_sum        double precision NOT NULL DEFAULT 0,
    par_sum        double precision NOT NULL DEFAULT 0,
    oth_sum        double precision NOT NULL DEFAULT 0,
    ngt_sum        double precision NOT NULL DEFAULT 0,
    drain_sum      double precision NOT NULL DEFAULT 0,
    uri_sum        double precision NOT NULL DEFAULT 0,
    othop_sum      double precision NOT NULL DEFAULT 0,
    ngtout_sum     double precision NOT NULL DEFAULT 0,
    inbladder_sum  double precision NOT NULL DEFAULT 0,
    outbladder_sum double precision NOT NULL DEFAULT 0,
    intake_ngt_sum double precision NOT NULL DEFAULT 0,
    balance        double precision NOT NULL DEFAULT 0,
    us_code        varchar(20),
    UNIQUE (ip_no, in_date)
);

CREATE TABLE io_entry (
    inslno            serial PRIMARY KEY,
    slno              integer NOT NULL REFERENCES io_chart,
    in_time           timestamp NOT NULL,
    in_cancel         varchar(1) NOT NULL DEFAULT 'N',
    item_or           integer REFERENCES io_item,
    value_ora         double precision NOT NULL DEFAULT 0,
    item_par          integer REFERENCES io_item,
    value_par         double precision NOT NULL DEFAULT 0,
    item_oth          integer REFERENCES io_item,
    value_oth         double precision NOT NULL DEFAULT 0,
    out_ngt           double precision NOT NULL DEFAULT 0,
    out_drain1        double precision NOT NULL DEFAULT 0,
    out_drain2        double precision NOT NULL DEFAULT 0,
    out_drain3        double precision NOT NULL DEFAULT 0,
    out_drain4        double precision NOT NULL DEFAULT 0,
    out_urine         double precision NOT NULL DEFAULT 0,
    out_othitem       integer REFERENCES io_item,
    out_othvalue      double precision NOT NULL DEFAULT 0,
    ngt_out           double precision NOT NULL DEFAULT 0,
    bladder_in_item   integer REFERENCES io_item,
    in_bladdervalue   double precision NOT NULL DEFAULT 0,
    bladder_out_item  integer REFERENCES io_item,
    out_bladdervalue  double precision NOT NULL DEFAULT 0,
    intake_ngt        double precision NOT NULL DEFAULT 0,
    itn_slno          integer,
    remarks           varchar(500),
    us_code           varchar(20)
);
