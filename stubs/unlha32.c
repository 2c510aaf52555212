/* Stand-in for unlha32.dll, built as a native library for mono; not the real archiver DLL.
   Unlha reads the command lines that the program builds and hands the work on to Debian's
   jlha (to create and add) and lhasa (to extract); UnlhaCheckArchive looks for an LHA header
   in the file itself. A backslash in a path reads as "/". */
#include <dirent.h>
#include <fcntl.h>
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <unistd.h>

#define MAX_WORDS 4096
enum { ERROR_COMMAND = 0x8001, ERROR_SWITCH = 0x8002, ERROR_FILE = 0x8003, ERROR_TOOL = 0x8004 };

static void slashes(char *path)
{
    for (; *path; path++)
        if (*path == '\\')
            *path = '/';
}

/* Splits a line into words in place: quotes group, backslashes read as "/". */
static int split(char *line, char **words, int max)
{
    int count = 0, quoted = 0;
    char *out = line;
    while (count < max) {
        while (*line == ' ' || *line == '\t' || *line == '\r' || *line == '\n')
            line++;
        if (!*line)
            break;
        words[count++] = out;
        while (*line && (quoted || (*line != ' ' && *line != '\t' && *line != '\r' && *line != '\n'))) {
            if (*line == '"')
                quoted = !quoted;
            else
                *out++ = *line == '\\' ? '/' : *line;
            line++;
        }
        if (*line)
            line++;
        *out++ = '\0';
    }
    return count;
}

/* Runs a tool in the given folder with its output discarded; 0 when it succeeds. */
static int run(const char *folder, char **argv)
{
    int status;
    pid_t pid = fork();
    if (pid == 0) {
        int null = open("/dev/null", O_RDWR);
        dup2(null, 0);
        dup2(null, 1);
        if (chdir(folder) != 0)
            _exit(127);
        execvp(argv[0], argv);
        _exit(127);
    }
    if (pid < 0 || waitpid(pid, &status, 0) != pid || !WIFEXITED(status) || WEXITSTATUS(status) != 0)
        return ERROR_TOOL;
    return 0;
}

/* Adds the names, relative to the folder, to the archive with jlha (which takes a folder's tree). */
static int add(const char *archive, const char *key, const char *folder, char **names, int count)
{
    char *argv[MAX_WORDS + 4], path[PATH_MAX];
    struct stat info;
    int existed, i;
    argv[0] = "jlha";
    argv[1] = (char *)key;
    argv[2] = (char *)archive;
    for (i = 0; i < count; i++) {
        snprintf(path, sizeof path, "%s/%s", folder, names[i]);
        if (stat(path, &info) != 0)
            return ERROR_FILE;
        argv[3 + i] = names[i];
    }
    argv[3 + count] = NULL;
    existed = stat(archive, &info) == 0;
    if (run(folder, argv) != 0 || stat(archive, &info) != 0)
        return ERROR_TOOL;
    if (existed) {
        /* jlha keeps the archive it added to as name.bak: the DLL leaves none. */
        char *dot;
        strcpy(path, archive);
        dot = strrchr(path, '.');
        strcpy(dot && dot > strrchr(path, '/') ? dot : path + strlen(path), ".bak");
        unlink(path);
    }
    return 0;
}

/* Adds each line of a list: "folder" "name" -d1 (a folder with its tree) or -d0 (a file). */
static int add_list(const char *archive, const char *key, const char *list)
{
    char line[3 * PATH_MAX], *words[3];
    int result = 0;
    FILE *file = fopen(list, "r");
    if (!file)
        return ERROR_FILE;
    while (!result && fgets(line, sizeof line, file))
        if (split(line, words, 3) >= 2)
            result = add(archive, key, words[0], &words[1], 1);
    fclose(file);
    return result;
}

/* "*.*" stands for every entry of the folder, its subfolders only with -d1. */
static int add_all(const char *archive, const char *key, const char *folder, int recursive)
{
    char *names[MAX_WORDS], path[PATH_MAX];
    struct dirent *entry;
    struct stat info;
    int count = 0, result;
    DIR *dir = opendir(folder);
    if (!dir)
        return ERROR_FILE;
    while ((entry = readdir(dir)) && count < MAX_WORDS) {
        snprintf(path, sizeof path, "%s/%s", folder, entry->d_name);
        if (strcmp(entry->d_name, ".") && strcmp(entry->d_name, "..") && stat(path, &info) == 0
            && (recursive || !S_ISDIR(info.st_mode)))
            names[count++] = strdup(entry->d_name);
    }
    closedir(dir);
    result = count ? add(archive, key, folder, names, count) : ERROR_FILE;
    while (count)
        free(names[--count]);
    return result;
}

static void make_folders(char *path)
{
    char *p;
    for (p = path + 1; *p; p++)
        if (*p == '/') {
            *p = '\0';
            mkdir(path, 0777);
            *p = '/';
        }
    mkdir(path, 0777);
}

/* An LHA member header holds its method, such as "-lh5-", from its third byte on. */
static int is_archive(const char *path)
{
    unsigned char header[7];
    int archive = 0;
    FILE *file = fopen(path, "rb");
    if (file) {
        archive = fread(header, 1, 7, file) == 7 && header[2] == '-' && header[3] == 'l'
            && (header[4] == 'h' || header[4] == 'z') && header[6] == '-';
        fclose(file);
    }
    return archive;
}

/* Carries out "a" (add, with -hN -jmN -d1) or "x" (extract into a folder, made if missing). */
static int execute(char **words, int count)
{
    char *paths[MAX_WORDS], key[8] = "a", archive[PATH_MAX] = "", option[PATH_MAX + 8];
    int npaths = 0, recursive = 0, i;
    for (i = 1; i < count; i++)
        if (words[i][0] != '-')
            paths[npaths++] = words[i];
        else if (words[i][1] == 'h' && words[i][2] >= '0' && words[i][2] <= '2')
            strncat(key, words[i] + 2, 1);
        else if (words[i][1] == 'h')
            return ERROR_SWITCH;
        else if (!strncmp(words[i], "-jm", 3))
            switch (words[i][3]) {
            case '0': strcat(key, "z"); break;
            case '2': strcat(key, "o5"); break;
            case '3': strcat(key, "o6"); break;
            case '4': strcat(key, "o7"); break;
            case 'a': break;
            default: return ERROR_SWITCH;
            }
        else if (!strcmp(words[i], "-d1"))
            recursive = 1;
    if (npaths < 2)
        return ERROR_COMMAND;
    if (paths[0][0] != '/' && getcwd(archive, sizeof archive))
        strcat(archive, "/");
    strncat(archive, paths[0], sizeof archive - strlen(archive) - 1);
    if (!strcmp(words[0], "x")) {
        char *argv[] = { "lhasa", option, archive, NULL };
        if (!is_archive(archive))
            return ERROR_FILE;
        make_folders(paths[1]);
        snprintf(option, sizeof option, "xfw=%s", paths[1]);
        return run(paths[1], argv);
    }
    if (strcmp(words[0], "a"))
        return ERROR_COMMAND;
    if (paths[1][0] == '@')
        return add_list(archive, key, paths[1] + 1);
    if (npaths == 3 && !strcmp(paths[2], "*.*"))
        return add_all(archive, key, paths[1], recursive);
    return npaths > 2 ? add(archive, key, paths[1], paths + 2, npaths - 2) : ERROR_COMMAND;
}

int Unlha(int hwnd, const char *command_line, char *output, int size)
{
    char *line = strdup(command_line), *words[MAX_WORDS];
    int result = execute(words, split(line, words, MAX_WORDS));
    (void)hwnd; (void)output; (void)size;
    free(line);
    return result;
}

int UnlhaCheckArchive(const char *file_name, int mode)
{
    char *path = strdup(file_name);
    int archive;
    (void)mode;
    slashes(path);
    archive = is_archive(path);
    free(path);
    return archive;
}
