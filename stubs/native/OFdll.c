/* Stand-in for OFdll.dll, the native option-file reader (Windows only). It reads a plain-text
   stand-in option file, not the game's encrypted save:
     team|<id>|<name>|<player ids, comma separated, up to 32>
     player|<id>|<name>|<nationality>
   Lines starting with '#' are ignored. Paths may hold backslashes: they count as separators. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_TEAMS 256
#define MAX_PLAYERS 65536
#define TEAM_SLOTS 32
#define NON_AFFILIATED_MAX 5184

static char *team_names[MAX_TEAMS];
static int team_players[MAX_TEAMS][TEAM_SLOTS];
static char *player_names[MAX_PLAYERS];
static char *player_nations[MAX_PLAYERS];

static char *unix_path(const char *path)
{
    char *p = strdup(path);
    for (char *c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static int file_exists(const char *path)
{
    char *p = unix_path(path);
    FILE *f = fopen(p, "rb");
    free(p);
    if (!f) return 0;
    fclose(f);
    return 1;
}

static char *field(char **rest)
{
    char *start = *rest;
    if (!start) return "";
    char *bar = strchr(start, '|');
    if (bar) { *bar = '\0'; *rest = bar + 1; } else *rest = NULL;
    return start;
}

void CloseOF(void)
{
    for (int i = 0; i < MAX_TEAMS; i++) { free(team_names[i]); team_names[i] = NULL; }
    for (int i = 0; i < MAX_PLAYERS; i++) {
        free(player_names[i]); player_names[i] = NULL;
        free(player_nations[i]); player_nations[i] = NULL;
    }
    memset(team_players, 0, sizeof team_players);
}

int cOpenOF(const char *ofPath)
{
    char *p = unix_path(ofPath);
    FILE *f = fopen(p, "r");
    free(p);
    if (!f) return 0;
    CloseOF();
    char line[4096];
    while (fgets(line, sizeof line, f)) {
        line[strcspn(line, "\r\n")] = '\0';
        if (line[0] == '#') continue;
        char *rest = line;
        char *kind = field(&rest);
        int id = atoi(field(&rest));
        char *name = field(&rest);
        char *last = field(&rest);
        if (strcmp(kind, "team") == 0 && id >= 0 && id < MAX_TEAMS) {
            free(team_names[id]);
            team_names[id] = strdup(name);
            int n = 0;
            for (char *tok = strtok(last, ","); tok && n < TEAM_SLOTS; tok = strtok(NULL, ","))
                team_players[id][n++] = atoi(tok);
        } else if (strcmp(kind, "player") == 0 && id >= 0 && id < MAX_PLAYERS) {
            free(player_names[id]);
            free(player_nations[id]);
            player_names[id] = strdup(name);
            player_nations[id] = strdup(last);
        }
    }
    fclose(f);
    return 1;
}

int cReadNatTeams(const char *exePath) { return file_exists(exePath); }
int cReadNationality(const char *exePath) { return file_exists(exePath); }

static int copy_text(const char *text, char *buf)
{
    if (!text) return 0;
    strncpy(buf, text, 255);
    buf[255] = '\0';
    return 1;
}

int cGetPlayerName(int id, char *buf)
{
    return id >= 0 && id < MAX_PLAYERS ? copy_text(player_names[id], buf) : 0;
}

int cGetPlayerNationality(int id, char *buf)
{
    return id >= 0 && id < MAX_PLAYERS ? copy_text(player_nations[id], buf) : 0;
}

int cGetTeamName(int id, char *buf)
{
    return id >= 0 && id < MAX_TEAMS ? copy_text(team_names[id], buf) : 0;
}

int cGetTeamPlayers(int id, int *list)
{
    int n = 0;
    for (int i = 0; i < TEAM_SLOTS; i++) {
        list[i] = id >= 0 && id < MAX_TEAMS ? team_players[id][i] : 0;
        if (list[i]) n++;
    }
    return n;
}

int cGetNonAffilated(int *list)
{
    static char in_team[MAX_PLAYERS];
    memset(in_team, 0, sizeof in_team);
    for (int t = 0; t < MAX_TEAMS; t++)
        for (int i = 0; i < TEAM_SLOTS; i++)
            if (team_players[t][i] > 0 && team_players[t][i] < MAX_PLAYERS) in_team[team_players[t][i]] = 1;
    int n = 0;
    for (int id = 0; id < MAX_PLAYERS && n < NON_AFFILIATED_MAX; id++)
        if (player_names[id] && !in_team[id]) list[n++] = id;
    return n;
}

/* The real DLL decodes the texture held in a .bin/.str file. This stand-in only recognises a
   file that is itself a BMP image, and copies it to the target. */
int cExtractTexture(const char *sPath, int texNum, const char *sTarget)
{
    (void)texNum;
    char *src = unix_path(sPath);
    FILE *in = fopen(src, "rb");
    free(src);
    if (!in) return 0;
    char magic[2] = {0, 0};
    if (fread(magic, 1, 2, in) != 2 || magic[0] != 'B' || magic[1] != 'M') { fclose(in); return 0; }
    char *dst = unix_path(sTarget);
    FILE *out = fopen(dst, "wb");
    free(dst);
    if (!out) { fclose(in); return 0; }
    fwrite(magic, 1, 2, out);
    char buf[8192];
    size_t n;
    while ((n = fread(buf, 1, sizeof buf, in)) > 0) fwrite(buf, 1, n, out);
    fclose(out);
    fclose(in);
    return 1;
}
