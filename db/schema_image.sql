-- BriraTo photographs database for PostgreSQL (database OfficeSysImage), in place of the SQL
-- Server database of that name. The program reaches it through the connection string that
-- MakeConnectionStringForOfficeSysImage makes; the admission, upgradation, image management,
-- photograph uploader and card / admit card / scholar register / verification sheet printing
-- screens keep the students' photographs here. Loaded by db/setup.sh.

CREATE TABLE p_photograph (
    registration_no          bigint,
    passportphoto            bytea,
    stampphoto               bytea,
    emp_id                   bigint
);
