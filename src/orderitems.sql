create table if not exists orderitems (
    "orit_Quantity" integer not null,
    "orit_Version" integer not null,
    "orit_Created" timestamp not null
);
