#!/usr/bin/env python3
"""Stand-in for the tax authority's e-VAT (eAFA) test server, for runs and tests on this machine.

It answers the 17 operations that the eVAT library calls (POST <base>/<operation>) the way the
project's request and response classes expect: it checks the user block (password hash, request
signature), keeps attachments, declaration uploads and processed declarations in memory, and takes
tax codes, invoices, cash register digests and customs declarations from its data file.
Python 3 standard library only; it listens on 127.0.0.1 only.

    python3 stubs/evat_server.py --port 8080 --data stubs/evat_data.json
"""
import argparse
import base64
import datetime as dt
import gzip
import hashlib
import json
import math
import threading
import uuid
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

API = "http://schemas.nav.gov.hu/EAR/2.0/api"
COMMON = "http://schemas.nav.gov.hu/NTCA/1.0/common"
BASE = "http://schemas.nav.gov.hu/EAR/2.0/base"
DATA = "http://schemas.nav.gov.hu/EAR/2.0/data"
for prefix, ns in (("", API), ("common", COMMON), ("base", BASE), ("data", DATA)):
    ET.register_namespace(prefix, ns)

# Elements of the data-file items and declaration summaries that the classes read in the data namespace.
DATA_KEYS = {"positionType", "taxBase", "taxAmount", "deductionOptions", "deductionRate", "deductionAmount",
             "sumResidualTax", "sumAccountedTax", "sumPayableTax", "sumDeductibleTax", "sumTransferableTax",
             "lapsedResidualTaxIndicator"}
PAGE_SIZE = 10
STATUS_MESSAGES = {"FINISHED": "A bevallás feldolgozása befejeződött",
                   "ABORTED": "A bevallás feldolgozása megszakadt",
                   "SUBMITTED": "A bevallás beküldése megtörtént"}


class ServiceError(Exception):
    def __init__(self, status, code, message):
        super().__init__(message)
        self.status, self.code, self.message = status, code, message


def sha3(data):
    return hashlib.sha3_512(data).hexdigest().upper()


def now():
    return dt.datetime.now(dt.timezone.utc).replace(microsecond=0)


def stamp(moment):
    return moment.strftime("%Y-%m-%dT%H:%M:%SZ")


def day(text):
    return dt.date.fromisoformat(text[:10])


def local(tag):
    return tag.rsplit("}", 1)[-1]


def child(parent, name):
    """The first child element of that local name, in any namespace."""
    if parent is None:
        return None
    return next((c for c in parent if local(c.tag) == name), None)


def text(parent, name, default=None):
    found = child(parent, name)
    return found.text.strip() if found is not None and found.text else default


def sub(parent, name, value=None, ns=API, **attrs):
    element = ET.SubElement(parent, "{%s}%s" % (ns, name), attrs)
    if value is not None:
        element.text = str(value).lower() if isinstance(value, bool) else str(value)
    return element


def emit(parent, name, value):
    """Writes a data-file value: dicts become nested elements, lists repeated elements."""
    ns = DATA if name in DATA_KEYS else API
    if isinstance(value, list):
        for item in value:
            emit(parent, name, item)
    elif isinstance(value, dict):
        element = sub(parent, name, ns=ns)
        for key, inner in value.items():
            emit(element, key, inner)
    else:
        sub(parent, name, value, ns=ns)


def multipart(body, content_type):
    """The parts of a multipart/form-data body by name."""
    boundary = content_type.split("boundary=", 1)[1].strip().strip('"').encode()
    parts = {}
    for chunk in body.split(b"--" + boundary)[1:]:
        if chunk.startswith(b"--"):
            break
        head, _, content = chunk[2:].partition(b"\r\n\r\n")
        for line in head.decode("utf-8", "replace").split("\r\n"):
            if line.lower().startswith("content-disposition") and 'name="' in line:
                parts[line.split('name="', 1)[1].split('"', 1)[0]] = content[:-2]
    return parts


class Service:
    def __init__(self, data):
        self.data = data
        self.users = {u["login"]: u for u in data["users"]}
        self.attachments = {}
        self.uploads = {}
        self.declarations = {}
        self.queries = {}
        self.lock = threading.Lock()

    # ---- request checks ----
    def authenticate(self, root, extra=""):
        header, user = child(root, "header"), child(root, "user")
        account = self.users.get(text(user, "login"))
        if account is None or text(user, "passwordHash") != hashlib.sha512(account["password"].encode()).hexdigest().upper():
            raise ServiceError(401, "INVALID_SECURITY_USER", "Hibás felhasználónév vagy jelszó")
        if text(user, "taxNumber") != account["taxNumber"]:
            raise ServiceError(401, "INVALID_SECURITY_USER", "A technikai felhasználó nem ehhez az adószámhoz tartozik")
        request_id, timestamp = text(header, "requestId", ""), text(header, "timestamp", "")
        try:
            moment = dt.datetime.fromisoformat(timestamp.replace("Z", "+00:00")).strftime("%Y%m%d%H%M%S")
        except ValueError:
            raise ServiceError(400, "INVALID_REQUEST", "Hibás időbélyeg: " + timestamp)
        signed, signature = request_id + moment + account["signKey"], text(user, "requestSignature", "")
        if extra is not None and signature != sha3((signed + extra).encode()):
            raise ServiceError(401, "INVALID_REQUEST_SIGNATURE", "Hibás kérés aláírás")
        return account, request_id, signed, signature

    def find(self, table, key, login, what):
        item = table.get(key or "")
        if item is None or item["login"] != login:
            raise ServiceError(400, "INVALID_REQUEST", "Ismeretlen %s: %s" % (what, key))
        return item

    # ---- operations ----
    def manageAttachmentUpload(self, root, account, reply, parts):
        content = parts.get("file", b"")
        if text(root, "contentHash", "").upper() != sha3(content):
            raise ServiceError(400, "INVALID_CONTENT_HASH", "A melléklet hash értéke nem egyezik")
        start = now()
        item = {"login": account["login"], "claimCheckId": uuid.uuid4().hex, "fileName": text(root, "fileName"),
                "fileExtension": text(root, "fileExtension", "PDF"), "contentHash": sha3(content),
                "claimCheckIdValidFrom": stamp(start), "claimCheckIdValidTo": stamp(start + dt.timedelta(days=30)),
                "fileStatus": "ACTIVE"}
        self.attachments[item["claimCheckId"]] = item
        for key in ("claimCheckId", "claimCheckIdValidFrom", "claimCheckIdValidTo"):
            sub(reply, key, item[key])

    def queryAttachmentList(self, root, account, reply, parts):
        listing = sub(reply, "attachmentList")
        for item in self.attachments.values():
            if item["login"] == account["login"]:
                entry = sub(listing, "attachmentListItem")
                for key in ("claimCheckId", "fileName", "fileExtension"):
                    sub(entry, key, item[key])
                sub(entry, "contentHash", item["contentHash"], cryptoType="SHA3-512")
                for key in ("claimCheckIdValidFrom", "claimCheckIdValidTo", "fileStatus"):
                    sub(entry, key, item[key])

    def purgeAttachment(self, root, account, reply, parts):
        item = self.find(self.attachments, text(root, "claimCheckId"), account["login"], "claimCheckId")
        if item["fileStatus"] != "ACTIVE":
            raise ServiceError(400, "INVALID_REQUEST", "A melléklet már törlésre jelölt: " + item["claimCheckId"])
        item["fileStatus"] = "MARKED_FOR_DELETE"

    def manageDeclarationUpload(self, root, account, reply, parts):
        try:
            count = int(text(root, "partitionCount", ""))
            period = (day(text(root, "requestPeriodStart", "")), day(text(root, "requestPeriodEnd", "")))
        except ValueError:
            raise ServiceError(400, "INVALID_REQUEST", "Hibás partíciószám vagy időszak")
        if count < 1 or not text(root, "contentHash"):
            raise ServiceError(400, "INVALID_REQUEST", "Hiányzó partíciószám vagy hash")
        cancelled = None
        for upload in self.uploads.values():
            if upload["login"] == account["login"] and upload["state"] == "OPEN":
                upload["state"], cancelled = "CANCELLED", upload["id"]
        start = now()
        upload = {"id": uuid.uuid4().hex, "login": account["login"], "state": "OPEN", "partitionCount": count,
                  "contentHash": text(root, "contentHash").upper(), "declarationSchema": text(root, "declarationSchema", "VAT_DECLARATION"),
                  "period": period, "partitions": {}}
        self.uploads[upload["id"]] = upload
        sub(reply, "declarationUploadId", upload["id"])
        sub(reply, "declarationUploadValidFrom", stamp(start))
        sub(reply, "declarationUploadValidTo", stamp(start + dt.timedelta(days=1)))
        if cancelled:
            sub(reply, "cancelledDeclarationUploadId", cancelled)

    def manageDeclarationPartition(self, root, account, reply, parts, signed=None):
        upload = self.find(self.uploads, text(root, "declarationUploadId"), account["login"], "declarationUploadId")
        if upload["state"] != "OPEN":
            raise ServiceError(400, "INVALID_REQUEST", "A feltöltés már nem nyitott: " + upload["id"])
        try:
            number = int(text(root, "partition", ""))
        except ValueError:
            number = 0
        if not 1 <= number <= upload["partitionCount"] or "file" not in parts:
            raise ServiceError(400, "INVALID_REQUEST", "Hibás partíció: %s" % text(root, "partition"))
        upload["partitions"][number] = (parts["file"], signed)
        sub(reply, "declarationUploadId", upload["id"])
        sub(reply, "partition", number)

    def manageDeclarationFinalize(self, root, account, reply, parts):
        upload = self.find(self.uploads, text(root, "declarationUploadId"), account["login"], "declarationUploadId")
        if upload["state"] != "OPEN":
            raise ServiceError(400, "INVALID_REQUEST", "A feltöltés már nem nyitott: " + upload["id"])
        if sorted(upload["partitions"]) != list(range(1, upload["partitionCount"] + 1)):
            raise ServiceError(400, "INVALID_PARTITION_COUNT", "%d partíció érkezett a bejelentett %d helyett"
                               % (len(upload["partitions"]), upload["partitionCount"]))
        joined = b"".join(upload["partitions"][n][0] for n in sorted(upload["partitions"]))
        whole = sha3(joined)
        for base, signature in (upload["partitions"][n][1] for n in sorted(upload["partitions"])):
            if signature != sha3((base + whole).encode()):
                raise ServiceError(401, "INVALID_REQUEST_SIGNATURE", "Hibás partíció aláírás")
        try:
            content = gzip.decompress(joined)
        except (OSError, EOFError):
            raise ServiceError(400, "INVALID_CONTENT", "A feltöltött adat nem gzip")
        if content.startswith(b"\xef\xbb\xbf"):
            content = content[3:]
        if sha3(content) != upload["contentHash"]:
            raise ServiceError(400, "INVALID_CONTENT_HASH", "A bevallás hash értéke nem egyezik")
        upload["state"] = "FINALIZED"
        declaration = {"id": uuid.uuid4().hex, "login": account["login"], "upload": upload, "xml": content,
                       "status": "FINISHED", "messages": []}
        try:
            document = ET.fromstring(content)
            info = child(document, "declarationInfo")
            if document.tag != "{%s}VatDeclarationData" % DATA or info is None:
                raise ValueError("A dokumentum nem VatDeclarationData, vagy hiányzik a declarationInfo")
            declaration["period"] = (day(text(info, "declarationPeriodStart", "")), day(text(info, "declarationPeriodEnd", "")))
            declaration["document"] = document
        except (ET.ParseError, ValueError) as error:
            declaration["status"], declaration["messages"] = "ABORTED", [str(error)]
        self.declarations[declaration["id"]] = declaration
        sub(reply, "declarationProcessingId", declaration["id"])

    def declaration(self, root, account, states=None):
        item = self.find(self.declarations, text(root, "declarationProcessingId"), account["login"], "declarationProcessingId")
        if states and item["status"] not in states:
            raise ServiceError(400, "INVALID_DECLARATION_STATUS", "A bevallás állapota: " + item["status"])
        return item

    def queryDeclarationProcessingStatus(self, root, account, reply, parts):
        item = self.declaration(root, account)
        status = sub(reply, "declarationProcessingStatus")
        state = sub(status, "declarationStatus")
        sub(state, "declarationStatusCode", item["status"])
        sub(state, "declarationStatusMessage", STATUS_MESSAGES[item["status"]])
        for message in item["messages"]:
            technical = sub(status, "technicalValidationMessages")
            sub(technical, "validationResultCode", "ERROR", ns=COMMON)
            sub(technical, "validationErrorCode", "INVALID_DECLARATION", ns=COMMON)
            sub(technical, "message", message, ns=COMMON)
        sub(status, "declarationUploadId", item["upload"]["id"])
        sub(status, "contentHash", item["upload"]["contentHash"], cryptoType="SHA3-512")
        sub(status, "declarationSchema", item["upload"]["declarationSchema"])

    def summary(self, parent, item):
        found = child(item["document"], "declarationSummary")
        if found is not None:
            summary = sub(parent, "declarationSummary")
            for element in found:
                if local(element.tag) in DATA_KEYS:
                    sub(summary, local(element.tag), element.text, ns=DATA)

    def manageDeclarationSubmission(self, root, account, reply, parts):
        item = self.declaration(root, account, ("FINISHED",))
        item["status"] = "SUBMITTED"
        sub(reply, "contentHash", item["upload"]["contentHash"], cryptoType="SHA3-512")
        self.summary(reply, item)
        sub(reply, "bevfeldData", base64.b64encode(item["xml"]).decode())

    def declaration_info(self, parent, item):
        info = sub(parent, "declarationInfo")
        for element in child(item["document"], "declarationInfo"):
            info.append(element)

    def queryDeclarationData(self, root, account, reply, parts):
        item = self.declaration(root, account, ("FINISHED", "SUBMITTED"))
        data = sub(reply, "declarationData")
        self.declaration_info(data, item)
        sub(data, "contentHash", item["upload"]["contentHash"], cryptoType="SHA3-512")
        sub(data, "declarationSchema", item["upload"]["declarationSchema"])
        self.summary(data, item)
        sub(data, "BevfeldData", base64.b64encode(item["xml"]).decode())

    def queryVatDeclarationData(self, root, account, reply, parts):
        item = self.declaration(root, account, ("FINISHED", "SUBMITTED"))
        sub(sub(reply, "vatDeclarationData"), "declarationSchema", item["upload"]["declarationSchema"])
        return gzip.compress(item["xml"])

    def queryDeclarationList(self, root, account, reply, parts):
        low, high = day(text(root, "taxpointDateFrom", "")), day(text(root, "taxpointDateTo", ""))
        listing = sub(reply, "declarationList")
        for item in self.declarations.values():
            if item["login"] == account["login"] and "period" in item and item["period"][0] <= high and low <= item["period"][1]:
                entry = sub(listing, "declarationListItem")
                sub(entry, "declarationProcessingId", item["id"])
                sub(entry, "declarationSchema", item["upload"]["declarationSchema"])
                self.declaration_info(entry, item)

    def queryTaxCodeCatalog(self, root, account, reply, parts):
        when = day(text(root, "taxpointDate", ""))
        for catalog in self.data["taxCodeCatalogs"]:
            if day(catalog["validFrom"]) <= when <= day(catalog["validTo"]):
                emit(reply, "taxCodeCatalog", catalog)
                return
        raise ServiceError(400, "INVALID_REQUEST", "Nincs érvényes adókód katalógus erre a napra: %s" % when)

    def queryInvoiceTaxCode(self, root, account, reply, parts):
        query = child(root, "invoiceNumberQuery")
        party = "supplierTaxNumber" if text(query, "invoiceDirection") == "OUTBOUND" else "customerTaxNumber"
        for invoice in self.data["invoices"]:
            if invoice["invoiceDigest"]["invoiceNumber"] == text(query, "invoiceNumber") and invoice["invoiceDigest"].get(party) == account["taxNumber"]:
                for key, value in invoice.items():
                    emit(reply, key, value)
                return
        raise ServiceError(400, "INVALID_REQUEST", "Ismeretlen számla: %s" % text(query, "invoiceNumber"))

    def customs(self, direction, account):
        party = "importerTaxNumber" if direction == "IMPORTER" else "indirectRepresentativeTaxNumber"
        return [c for c in self.data["customsDeclarations"] if c["declarationDigest"].get(party) == account["taxNumber"]]

    def queryCustomsDeclarationTaxCode(self, root, account, reply, parts):
        keys = {k: text(root, k) for k in ("resolutionId", "cdpsId") if text(root, k)}
        if not keys:
            raise ServiceError(400, "INVALID_REQUEST", "A resolutionId vagy a cdpsId megadása kötelező")
        for item in self.customs(text(root, "declarationDirection"), account):
            if all(item["declarationDigest"].get(k) == v for k, v in keys.items()):
                for key, value in item.items():
                    emit(reply, key, value)
                return
        raise ServiceError(400, "INVALID_REQUEST", "Ismeretlen vámhatározat: %s" % ", ".join(keys.values()))

    def queryCustomsDeclarationDigest(self, root, account, reply, parts):
        params = child(child(root, "declarationQueryParams"), "mandatoryDeclarationQueryParams")
        low, high = day(text(params, "declarationDateFrom", "")), day(text(params, "declarationDateTo", ""))
        found = [c["declarationDigest"] for c in self.customs(text(root, "declarationDirection"), account)
                 if low <= day(c["declarationDigest"]["taxpointDate"]) <= high]
        page, pages = int(text(root, "page", "1")), max(1, math.ceil(len(found) / PAGE_SIZE))
        if not 1 <= page <= pages:
            raise ServiceError(400, "INVALID_REQUEST", "Nincs ilyen oldal: %d" % page)
        sub(reply, "availablePage", pages)
        sub(reply, "currentPage", page)
        emit(reply, "declarationDigest", found[(page - 1) * PAGE_SIZE:page * PAGE_SIZE])

    def queryDocumentList(self, root, account, reply, parts):
        query = {"login": account["login"], "id": uuid.uuid4().hex,
                 "range": (day(text(root, "taxpointDateFrom", "")), day(text(root, "taxpointDateTo", "")))}
        self.queries[query["id"]] = query
        sub(reply, "queryId", query["id"])

    def queryDocumentListResult(self, root, account, reply, parts):
        query = self.find(self.queries, text(root, "queryId"), account["login"], "queryId")
        low, high = query["range"]
        within = lambda value: low <= day(value) <= high
        documents = sub(reply, "documentList")
        sub(documents, "queryResultStatus", "DONE")
        emit(documents, "invoiceDigest", [i["invoiceDigest"] for i in self.data["invoices"]
                                          if account["taxNumber"] in (i["invoiceDigest"].get("supplierTaxNumber"), i["invoiceDigest"].get("customerTaxNumber"))
                                          and within(i["invoiceDigest"]["invoiceDeliveryDate"])])
        emit(documents, "cashRegisterDigest", [c["cashRegisterDigest"] for c in self.data["cashRegisters"]
                                               if c["taxNumber"] == account["taxNumber"] and within(c["cashRegisterDigest"]["taxpointDate"])])
        emit(documents, "declarationDigest", [c["declarationDigest"] for d in ("IMPORTER", "INDIRECT_REPRESENTATIVE")
                                              for c in self.customs(d, account) if within(c["declarationDigest"]["taxpointDate"])])

    # ---- one call ----
    def handle(self, operation, body, content_type):
        parts = multipart(body, content_type) if content_type.startswith("multipart/") else {"body": body}
        try:
            root = ET.fromstring(parts.get("body", b""))
        except ET.ParseError as error:
            raise ServiceError(400, "INVALID_REQUEST", "Hibás XML: %s" % error)
        if local(root.tag) != operation[0].upper() + operation[1:] + "Request" or not hasattr(self, operation):
            raise ServiceError(400, "INVALID_REQUEST", "Ismeretlen művelet: %s" % operation)
        extra = {"manageAttachmentUpload": sha3(parts.get("file", b"")), "manageDeclarationPartition": None}.get(operation, "")
        with self.lock:
            account, request_id, signed, signature = self.authenticate(root, extra)
            reply = ET.Element("{%s}%sResponse" % (API, operation[0].upper() + operation[1:]))
            header = sub(reply, "header", ns=COMMON)
            sub(header, "requestId", request_id, ns=COMMON)
            sub(header, "timestamp", stamp(now()), ns=COMMON)
            sub(header, "requestVersion", "1.0", ns=COMMON)
            sub(header, "headerVersion", "1.0", ns=COMMON)
            sub(sub(reply, "result", ns=COMMON), "funcCode", "OK", ns=COMMON)
            if operation == "manageDeclarationPartition":
                binary = self.manageDeclarationPartition(root, account, reply, parts, (signed, signature))
            else:
                binary = getattr(self, operation)(root, account, reply, parts)
        return ET.tostring(reply, encoding="utf-8", xml_declaration=True), binary


def error_xml(error):
    reply = ET.Element("{%s}GeneralErrorResponse" % API)
    result = sub(reply, "result", ns=COMMON)
    sub(result, "funcCode", "ERROR", ns=COMMON)
    sub(result, "errorCode", error.code, ns=COMMON)
    sub(result, "message", error.message, ns=COMMON)
    return ET.tostring(reply, encoding="utf-8", xml_declaration=True)


def handler_for(service):
    class Handler(BaseHTTPRequestHandler):
        def do_POST(self):
            body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
            try:
                xml, binary = service.handle(self.path.rstrip("/").rsplit("/", 1)[-1], body, self.headers.get("Content-Type", ""))
                status = 200
                if binary is not None:
                    boundary = uuid.uuid4().hex
                    content_type = 'multipart/mixed; boundary="%s"' % boundary
                    xml = (b"--" + boundary.encode() + b'\r\nContent-Disposition: form-data; name="body"\r\nContent-Type: application/xml\r\n\r\n'
                           + xml + b"\r\n--" + boundary.encode() + b'\r\nContent-Disposition: form-data; name="file"; filename="declaration.xml.gz"\r\n'
                           + b"Content-Type: application/octet-stream\r\n\r\n" + binary + b"\r\n--" + boundary.encode() + b"--\r\n")
                else:
                    content_type = "application/xml; charset=utf-8"
            except ServiceError as error:
                status, xml, content_type = error.status, error_xml(error), "application/xml; charset=utf-8"
            except Exception as error:  # a fault of the stand-in itself still answers in the service's form
                status, xml, content_type = 500, error_xml(ServiceError(500, "OPERATION_FAILED", repr(error))), "application/xml; charset=utf-8"
            self.send_response(status)
            self.send_header("Content-Type", content_type)
            self.send_header("Content-Length", str(len(xml)))
            self.end_headers()
            self.wfile.write(xml)

        def log_message(self, format, *args):
            pass
    return Handler


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--port", type=int, default=8080)
    parser.add_argument("--data", required=True, help="JSON data file: users, tax codes, invoices, cash registers, customs declarations")
    args = parser.parse_args()
    with open(args.data, encoding="utf-8") as handle:
        service = Service(json.load(handle))
    server = ThreadingHTTPServer(("127.0.0.1", args.port), handler_for(service))
    print("e-VAT stand-in on http://127.0.0.1:%d/analyticsService/v1/" % args.port, flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
