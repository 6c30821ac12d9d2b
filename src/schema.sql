-- Laundry module: washing requests sent by the hospital's departments to the laundry.
CREATE TABLE IF NOT EXISTS washing_request (
    wrc_slno serial PRIMARY KEY,
    ho_code varchar(20) NOT NULL,
    request_date timestamp NOT NULL DEFAULT now(),
    frm_name varchar(100) NOT NULL,
    frm_type varchar(50) NOT NULL,
    requested_by varchar(100) NOT NULL,
    wash_items integer NOT NULL DEFAULT 0,
    iron_items integer NOT NULL DEFAULT 0,
    user_name varchar(100) NOT NULL,
    status varchar(10) NOT NULL DEFAULT 'Pending' CHECK (status IN ('Pending', 'Accepted', 'Rejected'))
);
