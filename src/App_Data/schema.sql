CREATE TABLE SessionRecordings (SessionRecordingID INTEGER PRIMARY KEY);
