#!/usr/bin/env python3
# Stand-in for the upload website that the summary's "Upload data to FICAT website" sends the model file to:
# a small HTTP server on loopback that stores each uploaded file and answers with an empty body.
#
# The program calls WebClient.UploadFile(UploadURL & name & ".fps", file), which POSTs the file as
# multipart/form-data (a PUT or a plain body is taken as the file itself). The file is stored under the last
# part of the URL's path, in the upload folder: the first argument, else $FICAT_UPLOAD_DIR, else
# ${TMPDIR:-/tmp}/ficat-uploads. Usage: upload-server.py [folder] [port]  (port 8765 by default, host 127.0.0.1).
import email.parser
import email.policy
import http.server
import os
import sys
import urllib.parse

FOLDER = sys.argv[1] if len(sys.argv) > 1 else os.environ.get(
    "FICAT_UPLOAD_DIR", os.path.join(os.environ.get("TMPDIR", "/tmp"), "ficat-uploads"))
PORT = int(sys.argv[2]) if len(sys.argv) > 2 else 8765


def file_content(content_type, body):
    """The uploaded file's bytes: the first file part of a multipart body, else the body itself."""
    if not content_type.lower().startswith("multipart/"):
        return body
    message = email.parser.BytesParser(policy=email.policy.HTTP).parsebytes(
        b"Content-Type: " + content_type.encode("latin-1") + b"\r\n\r\n" + body)
    for part in message.iter_parts():
        if part.get_filename() is not None or part.get_param("name", header="content-disposition"):
            return part.get_payload(decode=True) or b""
    return b""


class UploadHandler(http.server.BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"

    def store(self):
        length = int(self.headers.get("Content-Length") or 0)
        body = self.rfile.read(length)
        name = os.path.basename(urllib.parse.unquote(urllib.parse.urlsplit(self.path).path)) or "upload"
        os.makedirs(FOLDER, exist_ok=True)
        with open(os.path.join(FOLDER, name), "wb") as target:
            target.write(file_content(self.headers.get("Content-Type", ""), body))
        self.send_response(200)
        self.send_header("Content-Length", "0")
        self.end_headers()

    do_POST = store
    do_PUT = store


def main():
    try:
        server = http.server.ThreadingHTTPServer(("127.0.0.1", PORT), UploadHandler)
    except OSError as error:
        # Already running (a second start is harmless).
        print("upload-server: port %d: %s" % (PORT, error.strerror), file=sys.stderr)
        return
    print("upload-server: storing uploads in %s, http://127.0.0.1:%d/" % (FOLDER, PORT), file=sys.stderr)
    server.serve_forever()


if __name__ == "__main__":
    main()
