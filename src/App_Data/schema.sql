-- Opening Cash: the tables that the screen reads and writes (PostgreSQL), and the one user it needs.
CREATE TABLE users (
    usc_code varchar(20) PRIMARY KEY,
    usc_name varchar(100) NOT NULL
);

-- A user's rights on one module's screen within one HoCode.
CREATE TABLE user_rights (
    usc_code varchar(20) NOT NULL REFERENCES users,
    module varchar(20) NOT NULL,
    screen varchar(40) NOT NULL,
    ho_code varchar(20) NOT NULL,
    can_add boolean NOT NULL,
    can_edit boolean NOT NULL,
    can_delete boolean NOT NULL,
    PRIMARY KEY (usc_code, module, screen, ho_code)
);

-- opc_cancel: 'N' for a live entry, 'C' once cancelled.
CREATE TABLE opening_cash (
    op_slno serial PRIMARY KEY,
    opd_date date NOT NULL,
    opn_amount numeric(14, 2) NOT NULL,
    usc_code varchar(20) NOT NULL REFERENCES users,
    ip_counter varchar(20) NOT NULL,
    ho_code varchar(20) NOT NULL,
    opc_cancel char(1) NOT NULL DEFAULT 'N'
);

INSERT INTO users (usc_code, usc_name) VALUES ('CASHIER', 'Cashier');
INSERT INTO user_rights VALUES ('CASHIER', 'IP', 'OPENCASH', 'HO1', true, true, true);
