/* Stand-in upgrade script served by LocalServers' update server: takes a DEM database from 1.0.0.0 to 1.0.0.1 (one statement per line, each ending with ";"). */ALTER TABLE a0_ver ADD COLUMN prev_ver VARCHAR(20) NULL;
UPDATE a0_ver SET prev_ver = cur_ver, cur_ver = '1.0.0.1' WHERE nr01 = 1 AND cur_ver = '1.0.0.0';
